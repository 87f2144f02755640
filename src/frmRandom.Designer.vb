Namespace SkinMaker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRandom
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.mnuChn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.lstRandomID = New System.Windows.Forms.ListBox
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.lstImage = New System.Windows.Forms.ListBox
        Me.picRandomImage = New System.Windows.Forms.PictureBox
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lstRandomImage = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.RandomToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboRandom = New System.Windows.Forms.ComboBox
        Me.btnAddLayer = New System.Windows.Forms.Button
        Me.btnDeleteLayer = New System.Windows.Forms.Button
        Me.mnuList.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRandomImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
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
        'picImage
        '
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.Location = New System.Drawing.Point(12, 12)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(200, 200)
        Me.picImage.TabIndex = 25
        Me.picImage.TabStop = False
        Me.RandomToolTip.SetToolTip(Me.picImage, "選択したパーツ画像のプレビュー画面です。")
        '
        'lstRandomID
        '
        Me.lstRandomID.ContextMenuStrip = Me.mnuList
        Me.lstRandomID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstRandomID.FormattingEnabled = True
        Me.lstRandomID.ItemHeight = 12
        Me.lstRandomID.Location = New System.Drawing.Point(12, 452)
        Me.lstRandomID.Name = "lstRandomID"
        Me.lstRandomID.Size = New System.Drawing.Size(200, 112)
        Me.lstRandomID.TabIndex = 24
        Me.RandomToolTip.SetToolTip(Me.lstRandomID, "設定したランダム画像定義がここに表示されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "定義ファイルは、ここで右クリックをし追加を選ぶことで" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "いくつでも追加できます。また不要な定義ファイルの" & _
                "削除、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "定義ファイル名の変更なども行えます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "削除はキーボードの Del キーを押しても行えます。")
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
        Me.RandomToolTip.SetToolTip(Me.Cancel_Button, "設定せずにこのウィンドウを閉じる場合は、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "このボタンを押してください。")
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
        Me.RandomToolTip.SetToolTip(Me.OK_Button, "設定し終わったらこのボタンを押してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "押さないと設定は保存されません。")
        '
        'lstImage
        '
        Me.lstImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstImage.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstImage.FormattingEnabled = True
        Me.lstImage.ItemHeight = 20
        Me.lstImage.Location = New System.Drawing.Point(12, 218)
        Me.lstImage.Name = "lstImage"
        Me.lstImage.Size = New System.Drawing.Size(200, 224)
        Me.lstImage.Sorted = True
        Me.lstImage.TabIndex = 21
        Me.RandomToolTip.SetToolTip(Me.lstImage, "ランダム画像に登録したいパーツ画像を、ここから選択し" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "追加ボタンを押して、右のリストに追加してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "パーツを選択しダブルクリックして追加することもできます。")
        '
        'picRandomImage
        '
        Me.picRandomImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picRandomImage.Location = New System.Drawing.Point(218, 12)
        Me.picRandomImage.Name = "picRandomImage"
        Me.picRandomImage.Size = New System.Drawing.Size(200, 200)
        Me.picRandomImage.TabIndex = 19
        Me.picRandomImage.TabStop = False
        Me.RandomToolTip.SetToolTip(Me.picRandomImage, "ランダムパーツとして選んだパーツのプレビュー画面です。")
        '
        'btnDel
        '
        Me.btnDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDel.Location = New System.Drawing.Point(218, 448)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(100, 20)
        Me.btnDel.TabIndex = 23
        Me.btnDel.Text = "リストから削除"
        Me.RandomToolTip.SetToolTip(Me.btnDel, "リストから削除したいパーツを選択し、このボタンを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "押せば、不要なパーツ画像がリストより削除されます。")
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Location = New System.Drawing.Point(324, 448)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(100, 20)
        Me.btnAdd.TabIndex = 22
        Me.btnAdd.Text = "リストに追加"
        Me.RandomToolTip.SetToolTip(Me.btnAdd, "リストにパーツ画像を追加したい場合は、追加したい画像を" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "選択した後、このボタンを押してください。")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lstRandomImage
        '
        Me.lstRandomImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstRandomImage.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstRandomImage.FormattingEnabled = True
        Me.lstRandomImage.ItemHeight = 20
        Me.lstRandomImage.Location = New System.Drawing.Point(218, 218)
        Me.lstRandomImage.Name = "lstRandomImage"
        Me.lstRandomImage.Size = New System.Drawing.Size(200, 224)
        Me.lstRandomImage.TabIndex = 20
        Me.RandomToolTip.SetToolTip(Me.lstRandomImage, "選択・追加されたランダム画像のパーツのリストを表示します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "パーツを選択して、リストから削除ボタンを押すと、そのパーツが削除されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "パーツを選択してダブルクリックでも削除できます。")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(216, 540)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(191, 48)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "ランダム切替させるために必要な" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ランダムリスト定義を設定するための" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ウィンドウです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "詳細はツールチップを見てください。"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(218, 500)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(152, 27)
        Me.TableLayoutPanel1.TabIndex = 18
        '
        'RandomToolTip
        '
        Me.RandomToolTip.AutoPopDelay = 20000
        Me.RandomToolTip.InitialDelay = 500
        Me.RandomToolTip.IsBalloon = True
        Me.RandomToolTip.ReshowDelay = 100
        Me.RandomToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'cboRandom
        '
        Me.cboRandom.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRandom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRandom.FormattingEnabled = True
        Me.cboRandom.Items.AddRange(New Object() {"月でランダム切替", "日でランダム切替", "時でランダム切替", "分でランダム切替", "秒でランダム切替"})
        Me.cboRandom.Location = New System.Drawing.Point(218, 474)
        Me.cboRandom.Name = "cboRandom"
        Me.cboRandom.Size = New System.Drawing.Size(152, 20)
        Me.cboRandom.TabIndex = 27
        Me.RandomToolTip.SetToolTip(Me.cboRandom, "ランダムに画像を切り替えるインターバルを指定してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "「時でランダム切替」にすると、１時間ごとに画像をランダムで切り" & _
                "替えます。")
        '
        'btnAddLayer
        '
        Me.btnAddLayer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddLayer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddLayer.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAddLayer.ForeColor = System.Drawing.SystemColors.Control
        Me.btnAddLayer.Image = My.Resources.Resources.layer_new
        Me.btnAddLayer.Location = New System.Drawing.Point(12, 570)
        Me.btnAddLayer.Name = "btnAddLayer"
        Me.btnAddLayer.Size = New System.Drawing.Size(12, 12)
        Me.btnAddLayer.TabIndex = 63
        Me.RandomToolTip.SetToolTip(Me.btnAddLayer, "ランダム画像定義を新規作成します。")
        Me.btnAddLayer.UseVisualStyleBackColor = True
        '
        'btnDeleteLayer
        '
        Me.btnDeleteLayer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteLayer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteLayer.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDeleteLayer.ForeColor = System.Drawing.SystemColors.Control
        Me.btnDeleteLayer.Image = My.Resources.Resources.layer_delete
        Me.btnDeleteLayer.Location = New System.Drawing.Point(30, 570)
        Me.btnDeleteLayer.Name = "btnDeleteLayer"
        Me.btnDeleteLayer.Size = New System.Drawing.Size(12, 12)
        Me.btnDeleteLayer.TabIndex = 64
        Me.RandomToolTip.SetToolTip(Me.btnDeleteLayer, "選択したランダム画像定義を削除します。")
        Me.btnDeleteLayer.UseVisualStyleBackColor = True
        '
        'frmRandom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(433, 594)
        Me.Controls.Add(Me.cboRandom)
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.btnDeleteLayer)
        Me.Controls.Add(Me.lstRandomImage)
        Me.Controls.Add(Me.btnAddLayer)
        Me.Controls.Add(Me.lstRandomID)
        Me.Controls.Add(Me.lstImage)
        Me.Controls.Add(Me.picRandomImage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.btnAdd)
        Me.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRandom"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ランダム画像定義"
        Me.mnuList.ResumeLayout(False)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRandomImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuChn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents lstRandomID As System.Windows.Forms.ListBox
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents lstImage As System.Windows.Forms.ListBox
    Friend WithEvents picRandomImage As System.Windows.Forms.PictureBox
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lstRandomImage As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RandomToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cboRandom As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddLayer As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLayer As System.Windows.Forms.Button
End Class
End Namespace
