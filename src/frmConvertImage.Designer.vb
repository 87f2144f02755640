Imports System.ComponentModel
Namespace SkinMaker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConvertImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConvertImage))
        Me.grpHair = New System.Windows.Forms.GroupBox
        Me.lblHeight = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblWidth = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnExport = New System.Windows.Forms.Button
        Me.lblName = New System.Windows.Forms.Label
        Me.btnImageDel = New System.Windows.Forms.Button
        Me.btnConvert = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstFileImage = New System.Windows.Forms.ListBox
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.PixToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpHair.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpHair
        '
        Me.grpHair.Controls.Add(Me.lblHeight)
        Me.grpHair.Controls.Add(Me.Label5)
        Me.grpHair.Controls.Add(Me.lblWidth)
        Me.grpHair.Controls.Add(Me.Label2)
        Me.grpHair.Controls.Add(Me.btnExport)
        Me.grpHair.Controls.Add(Me.lblName)
        Me.grpHair.Controls.Add(Me.btnImageDel)
        Me.grpHair.Controls.Add(Me.btnConvert)
        Me.grpHair.Controls.Add(Me.Label3)
        Me.grpHair.Controls.Add(Me.lstFileImage)
        Me.grpHair.Location = New System.Drawing.Point(12, 12)
        Me.grpHair.Name = "grpHair"
        Me.grpHair.Size = New System.Drawing.Size(219, 207)
        Me.grpHair.TabIndex = 17
        Me.grpHair.TabStop = False
        Me.grpHair.Text = "使用パーツ画像"
        '
        'lblHeight
        '
        Me.lblHeight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHeight.Location = New System.Drawing.Point(156, 161)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(50, 15)
        Me.lblHeight.TabIndex = 27
        Me.lblHeight.Text = "Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(116, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 12)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "高さ"
        '
        'lblWidth
        '
        Me.lblWidth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWidth.Location = New System.Drawing.Point(46, 160)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(50, 15)
        Me.lblWidth.TabIndex = 25
        Me.lblWidth.Text = "Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "幅"
        '
        'btnExport
        '
        Me.btnExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExport.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExport.Location = New System.Drawing.Point(163, 181)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(50, 20)
        Me.btnExport.TabIndex = 10
        Me.btnExport.Text = "出力"
        Me.PixToolTip.SetToolTip(Me.btnExport, "登録済みのパーツ画像を、出力保存したい場合は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "このボタンを押してください。")
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'lblName
        '
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName.Location = New System.Drawing.Point(46, 145)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(160, 15)
        Me.lblName.TabIndex = 23
        Me.lblName.Text = "Name"
        '
        'btnImageDel
        '
        Me.btnImageDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImageDel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnImageDel.Location = New System.Drawing.Point(51, 181)
        Me.btnImageDel.Name = "btnImageDel"
        Me.btnImageDel.Size = New System.Drawing.Size(50, 20)
        Me.btnImageDel.TabIndex = 4
        Me.btnImageDel.Text = "削除"
        Me.PixToolTip.SetToolTip(Me.btnImageDel, "削除したいパーツ画像を選択し、このボタンを押せば" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "画像が削除されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "キーボードの D" & _
                "el キーをクリックでも削除されますよ。")
        Me.btnImageDel.UseVisualStyleBackColor = True
        '
        'btnConvert
        '
        Me.btnConvert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConvert.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnConvert.Location = New System.Drawing.Point(107, 181)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(50, 20)
        Me.btnConvert.TabIndex = 10
        Me.btnConvert.Text = "保存"
        Me.PixToolTip.SetToolTip(Me.btnConvert, "パーツ画像を全て登録し終えたら、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "このボタンを押してください。")
        Me.btnConvert.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 12)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Name"
        '
        'lstFileImage
        '
        Me.lstFileImage.AllowDrop = True
        Me.lstFileImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstFileImage.FormattingEnabled = True
        Me.lstFileImage.ItemHeight = 12
        Me.lstFileImage.Location = New System.Drawing.Point(6, 18)
        Me.lstFileImage.Name = "lstFileImage"
        Me.lstFileImage.Size = New System.Drawing.Size(200, 124)
        Me.lstFileImage.Sorted = True
        Me.lstFileImage.TabIndex = 1
        Me.PixToolTip.SetToolTip(Me.lstFileImage, "使用したいパーツ画像を、ここへドラッグアンドドロップで" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "登録してください。")
        '
        'picImage
        '
        Me.picImage.Location = New System.Drawing.Point(237, 12)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(207, 207)
        Me.picImage.TabIndex = 22
        Me.picImage.TabStop = False
        Me.PixToolTip.SetToolTip(Me.picImage, "登録・選択されたパーツ画像を表示します。")
        '
        'PixToolTip
        '
        Me.PixToolTip.AutoPopDelay = 20000
        Me.PixToolTip.InitialDelay = 500
        Me.PixToolTip.IsBalloon = True
        Me.PixToolTip.ReshowDelay = 100
        Me.PixToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 226)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(389, 12)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "スキンに使用する全パーツ画像を、ドラッグアンドドロップで登録してください。"
        '
        'frmConvertImage
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 246)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.grpHair)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmConvertImage"
        Me.Text = "画像定義"
        Me.PixToolTip.SetToolTip(Me, "使用したいパーツ画像を、ここで登録します。")
        Me.grpHair.ResumeLayout(False)
        Me.grpHair.PerformLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpHair As System.Windows.Forms.GroupBox
    Friend WithEvents lstFileImage As System.Windows.Forms.ListBox
    Friend WithEvents btnImageDel As System.Windows.Forms.Button
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnConvert As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PixToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace
