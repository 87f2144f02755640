Namespace SkinMaker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBase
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
        Me.txtSkinName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSkinCreator = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSkinImageSizeHeight = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSkinImageSizeWidth = New System.Windows.Forms.TextBox
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.lblMaxHeight = New System.Windows.Forms.Label
        Me.lblMaxWidth = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSkinPassword = New System.Windows.Forms.TextBox
        Me.BasicToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtHomePageURL = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtSkinName
        '
        Me.txtSkinName.Location = New System.Drawing.Point(111, 37)
        Me.txtSkinName.Name = "txtSkinName"
        Me.txtSkinName.Size = New System.Drawing.Size(259, 19)
        Me.txtSkinName.TabIndex = 0
        Me.BasicToolTip.SetToolTip(Me.txtSkinName, "スキン名を入力してください。スキン名は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ソフトのメニュー部、About画面、またスキンファイル名に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "適用されます。")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(43, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "スキン名称"
        Me.BasicToolTip.SetToolTip(Me.Label1, "スキン名を入力してください。スキン名は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ソフトのメニュー部、About画面、またス" & _
                "キンファイル名に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "適用されます。")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(64, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "作者名"
        Me.BasicToolTip.SetToolTip(Me.Label2, "作者名を入力します。作者名はソフトの" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "About画面で表示されます。")
        '
        'txtSkinCreator
        '
        Me.txtSkinCreator.Location = New System.Drawing.Point(111, 62)
        Me.txtSkinCreator.Name = "txtSkinCreator"
        Me.txtSkinCreator.Size = New System.Drawing.Size(259, 19)
        Me.txtSkinCreator.TabIndex = 2
        Me.BasicToolTip.SetToolTip(Me.txtSkinCreator, "作者名を入力します。作者名はソフトの" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "About画面で表示されます。")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(40, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "基本画像幅"
        Me.BasicToolTip.SetToolTip(Me.Label3, "基本的に右に表示されてる数字を入れておいてください。")
        '
        'txtSkinImageSizeHeight
        '
        Me.txtSkinImageSizeHeight.Location = New System.Drawing.Point(309, 12)
        Me.txtSkinImageSizeHeight.Name = "txtSkinImageSizeHeight"
        Me.txtSkinImageSizeHeight.Size = New System.Drawing.Size(50, 19)
        Me.txtSkinImageSizeHeight.TabIndex = 4
        Me.BasicToolTip.SetToolTip(Me.txtSkinImageSizeHeight, "基本的に右に表示されてる数字を入れておいてください。")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(238, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "基本画像高"
        Me.BasicToolTip.SetToolTip(Me.Label4, "基本的に右に表示されてる数字を入れておいてください。")
        '
        'txtSkinImageSizeWidth
        '
        Me.txtSkinImageSizeWidth.Location = New System.Drawing.Point(111, 12)
        Me.txtSkinImageSizeWidth.Name = "txtSkinImageSizeWidth"
        Me.txtSkinImageSizeWidth.Size = New System.Drawing.Size(50, 19)
        Me.txtSkinImageSizeWidth.TabIndex = 6
        Me.BasicToolTip.SetToolTip(Me.txtSkinImageSizeWidth, "基本的に右に表示されてる数字を入れておいてください。")
        '
        'btnSubmit
        '
        Me.btnSubmit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSubmit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSubmit.Location = New System.Drawing.Point(295, 112)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 19)
        Me.btnSubmit.TabIndex = 8
        Me.btnSubmit.Text = "OK"
        Me.BasicToolTip.SetToolTip(Me.btnSubmit, "設定が全て終わったら押してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "OKを押さないと設定が登録されません。")
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'lblMaxHeight
        '
        Me.lblMaxHeight.AutoSize = True
        Me.lblMaxHeight.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.lblMaxHeight.Location = New System.Drawing.Point(376, 15)
        Me.lblMaxHeight.Name = "lblMaxHeight"
        Me.lblMaxHeight.Size = New System.Drawing.Size(29, 12)
        Me.lblMaxHeight.TabIndex = 10
        Me.lblMaxHeight.Text = "pixel"
        '
        'lblMaxWidth
        '
        Me.lblMaxWidth.AutoSize = True
        Me.lblMaxWidth.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.lblMaxWidth.Location = New System.Drawing.Point(167, 15)
        Me.lblMaxWidth.Name = "lblMaxWidth"
        Me.lblMaxWidth.Size = New System.Drawing.Size(29, 12)
        Me.lblMaxWidth.TabIndex = 9
        Me.lblMaxWidth.Text = "pixel"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(46, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "パスワード"
        Me.BasicToolTip.SetToolTip(Me.Label5, "パスワードを設定するとスキンファイルが" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "解析されにくくなります。")
        '
        'txtSkinPassword
        '
        Me.txtSkinPassword.Location = New System.Drawing.Point(111, 112)
        Me.txtSkinPassword.Name = "txtSkinPassword"
        Me.txtSkinPassword.Size = New System.Drawing.Size(178, 19)
        Me.txtSkinPassword.TabIndex = 11
        Me.BasicToolTip.SetToolTip(Me.txtSkinPassword, "パスワードを設定するとスキンファイルが" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "解析されにくくなります。")
        '
        'BasicToolTip
        '
        Me.BasicToolTip.AutoPopDelay = 20000
        Me.BasicToolTip.InitialDelay = 500
        Me.BasicToolTip.IsBalloon = True
        Me.BasicToolTip.ReshowDelay = 100
        Me.BasicToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label6.Location = New System.Drawing.Point(9, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 12)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "ホームページURL"
        Me.BasicToolTip.SetToolTip(Me.Label6, "ホームページをお持ちの場合は、URL を登録することが出来ます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "登録した URL は、すっきんやねん！の Al" & _
                "bout 画面上で" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "作者名をクリックすると、ブラウザが立ち上がって表" & _
                "示します。")
        '
        'txtHomePageURL
        '
        Me.txtHomePageURL.Location = New System.Drawing.Point(111, 87)
        Me.txtHomePageURL.Name = "txtHomePageURL"
        Me.txtHomePageURL.Size = New System.Drawing.Size(259, 19)
        Me.txtHomePageURL.TabIndex = 13
        Me.BasicToolTip.SetToolTip(Me.txtHomePageURL, "ホームページをお持ちの場合は、URL を登録することが出来ます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "登録した URL は、すっきんやねん！の Al" & _
                "bout 画面上で" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "作者名をクリックすると、ブラウザが立ち上がって表" & _
                "示します。")
        '
        'frmBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(448, 139)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtHomePageURL)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSkinPassword)
        Me.Controls.Add(Me.lblMaxHeight)
        Me.Controls.Add(Me.lblMaxWidth)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSkinImageSizeWidth)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSkinImageSizeHeight)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSkinCreator)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSkinName)
        Me.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmBase"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "基本定義"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSkinName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSkinCreator As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSkinImageSizeHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSkinImageSizeWidth As System.Windows.Forms.TextBox
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents lblMaxHeight As System.Windows.Forms.Label
    Friend WithEvents lblMaxWidth As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSkinPassword As System.Windows.Forms.TextBox
    Friend WithEvents BasicToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtHomePageURL As System.Windows.Forms.TextBox
End Class
End Namespace
