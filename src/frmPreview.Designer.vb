Namespace SkinMaker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreview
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
        Me.picPreview = New System.Windows.Forms.PictureBox
        Me.tmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.tmrAnimation = New System.Windows.Forms.Timer(Me.components)
        Me.tmrAnimationLoop = New System.Windows.Forms.Timer(Me.components)
        Me.btnRight = New System.Windows.Forms.Button
        Me.btnLeft = New System.Windows.Forms.Button
        Me.btnDown = New System.Windows.Forms.Button
        Me.btnUp = New System.Windows.Forms.Button
        Me.txtMove = New System.Windows.Forms.TextBox
        Me.lblSecond = New System.Windows.Forms.Label
        Me.lblMinute = New System.Windows.Forms.Label
        Me.lblHour = New System.Windows.Forms.Label
        Me.trcHour = New System.Windows.Forms.TrackBar
        Me.trcMinute = New System.Windows.Forms.TrackBar
        Me.trcSecond = New System.Windows.Forms.TrackBar
        Me.lblWeek = New System.Windows.Forms.Label
        Me.lblDay = New System.Windows.Forms.Label
        Me.lblMonth = New System.Windows.Forms.Label
        Me.trcMonth = New System.Windows.Forms.TrackBar
        Me.trcDay = New System.Windows.Forms.TrackBar
        Me.trcWeek = New System.Windows.Forms.TrackBar
        Me.lblBaseCheck = New System.Windows.Forms.Label
        Me.preToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckTopmost = New System.Windows.Forms.CheckBox
        Me.chkMove = New System.Windows.Forms.CheckBox
        Me.chkLine = New System.Windows.Forms.CheckBox
        Me.chkClarity = New System.Windows.Forms.CheckBox
        Me.btnZoomClear = New System.Windows.Forms.Button
        Me.btnZoomOut = New System.Windows.Forms.Button
        Me.btnZoomIn = New System.Windows.Forms.Button
        Me.btnStopStart = New System.Windows.Forms.CheckBox
        Me.btnBackgroundColor = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.srcH = New System.Windows.Forms.HScrollBar
        Me.srcV = New System.Windows.Forms.VScrollBar
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trcHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trcMinute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trcSecond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trcMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trcDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trcWeek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picPreview
        '
        Me.picPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPreview.Location = New System.Drawing.Point(12, 37)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(350, 350)
        Me.picPreview.TabIndex = 3
        Me.picPreview.TabStop = False
        '
        'tmrMain
        '
        Me.tmrMain.Interval = 1000
        '
        'tmrAnimation
        '
        Me.tmrAnimation.Interval = 25
        '
        'tmrAnimationLoop
        '
        '
        'btnRight
        '
        Me.btnRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRight.Location = New System.Drawing.Point(501, 382)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(27, 23)
        Me.btnRight.TabIndex = 9
        Me.btnRight.Text = "→"
        Me.preToolTip.SetToolTip(Me.btnRight, "選択したレイヤーの位置調整をします。")
        Me.btnRight.UseVisualStyleBackColor = True
        '
        'btnLeft
        '
        Me.btnLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLeft.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLeft.Location = New System.Drawing.Point(468, 382)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(27, 23)
        Me.btnLeft.TabIndex = 8
        Me.btnLeft.Text = "←"
        Me.preToolTip.SetToolTip(Me.btnLeft, "選択したレイヤーの位置調整をします。")
        Me.btnLeft.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDown.Location = New System.Drawing.Point(435, 382)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(27, 23)
        Me.btnDown.TabIndex = 7
        Me.btnDown.Text = "↓"
        Me.preToolTip.SetToolTip(Me.btnDown, "選択したレイヤーの位置調整をします。")
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'btnUp
        '
        Me.btnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUp.Location = New System.Drawing.Point(402, 382)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(27, 23)
        Me.btnUp.TabIndex = 6
        Me.btnUp.Text = "↑"
        Me.preToolTip.SetToolTip(Me.btnUp, "選択したレイヤーの位置調整をします。")
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'txtMove
        '
        Me.txtMove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtMove.Location = New System.Drawing.Point(600, 384)
        Me.txtMove.Name = "txtMove"
        Me.txtMove.Size = New System.Drawing.Size(20, 19)
        Me.txtMove.TabIndex = 12
        Me.preToolTip.SetToolTip(Me.txtMove, "ここをマウスでクリックしてください（カーソルあてた状態）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "そうすると、カーソルキーの上下左右で、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "レイヤ" & _
                "ーを位置調整できます。")
        '
        'lblSecond
        '
        Me.lblSecond.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSecond.AutoSize = True
        Me.lblSecond.Location = New System.Drawing.Point(666, 342)
        Me.lblSecond.Name = "lblSecond"
        Me.lblSecond.Size = New System.Drawing.Size(33, 12)
        Me.lblSecond.TabIndex = 21
        Me.lblSecond.Text = "２４時"
        '
        'lblMinute
        '
        Me.lblMinute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMinute.AutoSize = True
        Me.lblMinute.Location = New System.Drawing.Point(666, 282)
        Me.lblMinute.Name = "lblMinute"
        Me.lblMinute.Size = New System.Drawing.Size(33, 12)
        Me.lblMinute.TabIndex = 20
        Me.lblMinute.Text = "２４時"
        '
        'lblHour
        '
        Me.lblHour.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHour.AutoSize = True
        Me.lblHour.Location = New System.Drawing.Point(666, 222)
        Me.lblHour.Name = "lblHour"
        Me.lblHour.Size = New System.Drawing.Size(33, 12)
        Me.lblHour.TabIndex = 19
        Me.lblHour.Text = "２４時"
        '
        'trcHour
        '
        Me.trcHour.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trcHour.Cursor = System.Windows.Forms.Cursors.Hand
        Me.trcHour.LargeChange = 6
        Me.trcHour.Location = New System.Drawing.Point(395, 217)
        Me.trcHour.Maximum = 23
        Me.trcHour.Name = "trcHour"
        Me.trcHour.Size = New System.Drawing.Size(265, 42)
        Me.trcHour.TabIndex = 3
        Me.trcHour.TickFrequency = 3
        Me.preToolTip.SetToolTip(Me.trcHour, "スライドバーは現在の時刻と同期していますが、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "自由に動かして針の回転状況などを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェックすることも可能です。")
        '
        'trcMinute
        '
        Me.trcMinute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trcMinute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.trcMinute.LargeChange = 10
        Me.trcMinute.Location = New System.Drawing.Point(395, 277)
        Me.trcMinute.Maximum = 59
        Me.trcMinute.Name = "trcMinute"
        Me.trcMinute.Size = New System.Drawing.Size(265, 42)
        Me.trcMinute.TabIndex = 4
        Me.trcMinute.TickFrequency = 5
        Me.preToolTip.SetToolTip(Me.trcMinute, "スライドバーは現在の時刻と同期していますが、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "自由に動かして針の回転状況などを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェックすることも可能です。")
        '
        'trcSecond
        '
        Me.trcSecond.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trcSecond.Cursor = System.Windows.Forms.Cursors.Hand
        Me.trcSecond.LargeChange = 10
        Me.trcSecond.Location = New System.Drawing.Point(395, 337)
        Me.trcSecond.Maximum = 59
        Me.trcSecond.Name = "trcSecond"
        Me.trcSecond.Size = New System.Drawing.Size(265, 42)
        Me.trcSecond.TabIndex = 5
        Me.trcSecond.TickFrequency = 15
        Me.preToolTip.SetToolTip(Me.trcSecond, "スライドバーは現在の時刻と同期していますが、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "自由に動かして針の回転状況などを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェックすることも可能です。")
        '
        'lblWeek
        '
        Me.lblWeek.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWeek.AutoSize = True
        Me.lblWeek.Location = New System.Drawing.Point(666, 162)
        Me.lblWeek.Name = "lblWeek"
        Me.lblWeek.Size = New System.Drawing.Size(33, 12)
        Me.lblWeek.TabIndex = 40
        Me.lblWeek.Text = "２４時"
        '
        'lblDay
        '
        Me.lblDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDay.AutoSize = True
        Me.lblDay.Location = New System.Drawing.Point(666, 101)
        Me.lblDay.Name = "lblDay"
        Me.lblDay.Size = New System.Drawing.Size(33, 12)
        Me.lblDay.TabIndex = 39
        Me.lblDay.Text = "２４時"
        '
        'lblMonth
        '
        Me.lblMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMonth.AutoSize = True
        Me.lblMonth.Location = New System.Drawing.Point(666, 41)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(33, 12)
        Me.lblMonth.TabIndex = 38
        Me.lblMonth.Text = "２４時"
        '
        'trcMonth
        '
        Me.trcMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trcMonth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.trcMonth.LargeChange = 3
        Me.trcMonth.Location = New System.Drawing.Point(395, 37)
        Me.trcMonth.Maximum = 12
        Me.trcMonth.Minimum = 1
        Me.trcMonth.Name = "trcMonth"
        Me.trcMonth.Size = New System.Drawing.Size(265, 42)
        Me.trcMonth.TabIndex = 0
        Me.trcMonth.TickFrequency = 3
        Me.preToolTip.SetToolTip(Me.trcMonth, "スライドバーは現在の時刻と同期していますが、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "自由に動かして針の回転状況などを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェックすることも可能です。")
        Me.trcMonth.Value = 1
        '
        'trcDay
        '
        Me.trcDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trcDay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.trcDay.LargeChange = 7
        Me.trcDay.Location = New System.Drawing.Point(395, 97)
        Me.trcDay.Maximum = 31
        Me.trcDay.Minimum = 1
        Me.trcDay.Name = "trcDay"
        Me.trcDay.Size = New System.Drawing.Size(265, 42)
        Me.trcDay.TabIndex = 1
        Me.trcDay.TickFrequency = 3
        Me.preToolTip.SetToolTip(Me.trcDay, "スライドバーは現在の時刻と同期していますが、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "自由に動かして針の回転状況などを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェックすることも可能です。")
        Me.trcDay.Value = 1
        '
        'trcWeek
        '
        Me.trcWeek.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trcWeek.Cursor = System.Windows.Forms.Cursors.Hand
        Me.trcWeek.Enabled = False
        Me.trcWeek.LargeChange = 1
        Me.trcWeek.Location = New System.Drawing.Point(395, 157)
        Me.trcWeek.Maximum = 6
        Me.trcWeek.Name = "trcWeek"
        Me.trcWeek.Size = New System.Drawing.Size(265, 42)
        Me.trcWeek.TabIndex = 2
        Me.preToolTip.SetToolTip(Me.trcWeek, "スライドバーは現在の時刻と同期していますが、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "自由に動かして針の回転状況などを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェックすることも可能です。")
        '
        'lblBaseCheck
        '
        Me.lblBaseCheck.AutoSize = True
        Me.lblBaseCheck.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBaseCheck.ForeColor = System.Drawing.Color.Red
        Me.lblBaseCheck.Location = New System.Drawing.Point(48, 166)
        Me.lblBaseCheck.Name = "lblBaseCheck"
        Me.lblBaseCheck.Size = New System.Drawing.Size(275, 84)
        Me.lblBaseCheck.TabIndex = 41
        Me.lblBaseCheck.Text = "基本情報が設定されていないため" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "プレビューは表示できません" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "基本情報が設定済みなのに" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "プレビューが表示されない時は、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "正しく同期が取れてない状態ですので、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "設定画面でレイヤーを選択し直してみてください。"
        Me.lblBaseCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'preToolTip
        '
        Me.preToolTip.AutoPopDelay = 20000
        Me.preToolTip.InitialDelay = 500
        Me.preToolTip.IsBalloon = True
        Me.preToolTip.ReshowDelay = 100
        Me.preToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CheckTopmost
        '
        Me.CheckTopmost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckTopmost.AutoSize = True
        Me.CheckTopmost.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckTopmost.Location = New System.Drawing.Point(626, 386)
        Me.CheckTopmost.Name = "CheckTopmost"
        Me.CheckTopmost.Size = New System.Drawing.Size(60, 16)
        Me.CheckTopmost.TabIndex = 42
        Me.CheckTopmost.Text = "最前面"
        Me.preToolTip.SetToolTip(Me.CheckTopmost, "プレビューウィンドウを最前面表示させたい場合、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェックを入れてください。")
        Me.CheckTopmost.UseVisualStyleBackColor = True
        '
        'chkMove
        '
        Me.chkMove.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkMove.AutoSize = True
        Me.chkMove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMove.Location = New System.Drawing.Point(194, 12)
        Me.chkMove.Name = "chkMove"
        Me.chkMove.Size = New System.Drawing.Size(39, 22)
        Me.chkMove.TabIndex = 46
        Me.chkMove.Text = "移動"
        Me.preToolTip.SetToolTip(Me.chkMove, "プレビュー画面を拡大してる時にこのボタンを押すと、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "プレビ" & _
                "ュー画面をマウスドラッグで表示位置を移動させられます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "選択されているレイヤーの表示位置は固定されて動きません。")
        Me.chkMove.UseVisualStyleBackColor = True
        '
        'chkLine
        '
        Me.chkLine.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkLine.AutoSize = True
        Me.chkLine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkLine.Location = New System.Drawing.Point(239, 12)
        Me.chkLine.Name = "chkLine"
        Me.chkLine.Size = New System.Drawing.Size(51, 22)
        Me.chkLine.TabIndex = 48
        Me.chkLine.Text = "補助線"
        Me.preToolTip.SetToolTip(Me.chkLine, "このボタンを押すと、現在選択されているレイヤーの画像の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "中心線を表示します。位置調整の時にご利用ください。")
        Me.chkLine.UseVisualStyleBackColor = True
        '
        'chkClarity
        '
        Me.chkClarity.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkClarity.AutoSize = True
        Me.chkClarity.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkClarity.Location = New System.Drawing.Point(296, 12)
        Me.chkClarity.Name = "chkClarity"
        Me.chkClarity.Size = New System.Drawing.Size(39, 22)
        Me.chkClarity.TabIndex = 49
        Me.chkClarity.Text = "透過"
        Me.preToolTip.SetToolTip(Me.chkClarity, "このボタンを押すと、現在選択されているレイヤー以外の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "他の全レイヤーが、プレビュー画面上で透過表示されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "細かい位置調整する時にご利用ください。")
        Me.chkClarity.UseVisualStyleBackColor = True
        '
        'btnZoomClear
        '
        Me.btnZoomClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZoomClear.Location = New System.Drawing.Point(78, 12)
        Me.btnZoomClear.Name = "btnZoomClear"
        Me.btnZoomClear.Size = New System.Drawing.Size(27, 22)
        Me.btnZoomClear.TabIndex = 52
        Me.btnZoomClear.Text = "＝"
        Me.preToolTip.SetToolTip(Me.btnZoomClear, "拡大・縮小されたプレビュー画面の表示を等倍に戻します。")
        Me.btnZoomClear.UseVisualStyleBackColor = True
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZoomOut.Location = New System.Drawing.Point(45, 12)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(27, 22)
        Me.btnZoomOut.TabIndex = 51
        Me.btnZoomOut.Text = "－"
        Me.preToolTip.SetToolTip(Me.btnZoomOut, "プレビュー画面の表示を縮小します。")
        Me.btnZoomOut.UseVisualStyleBackColor = True
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZoomIn.Location = New System.Drawing.Point(12, 12)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(27, 22)
        Me.btnZoomIn.TabIndex = 50
        Me.btnZoomIn.Text = "＋"
        Me.preToolTip.SetToolTip(Me.btnZoomIn, "プレビュー画面の表示を拡大します。")
        Me.btnZoomIn.UseVisualStyleBackColor = True
        '
        'btnStopStart
        '
        Me.btnStopStart.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnStopStart.AutoSize = True
        Me.btnStopStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStopStart.Location = New System.Drawing.Point(341, 12)
        Me.btnStopStart.Name = "btnStopStart"
        Me.btnStopStart.Size = New System.Drawing.Size(39, 22)
        Me.btnStopStart.TabIndex = 53
        Me.btnStopStart.Text = "停止"
        Me.preToolTip.SetToolTip(Me.btnStopStart, "このボタンを押すと、プレビュー上の針の進行を" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "一時停止します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "秒針の細かい位置調整の時などに、動きを止めると" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "調整し" & _
                "やすくなって便利です。")
        Me.btnStopStart.UseVisualStyleBackColor = True
        '
        'btnBackgroundColor
        '
        Me.btnBackgroundColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBackgroundColor.Location = New System.Drawing.Point(386, 12)
        Me.btnBackgroundColor.Name = "btnBackgroundColor"
        Me.btnBackgroundColor.Size = New System.Drawing.Size(51, 22)
        Me.btnBackgroundColor.TabIndex = 54
        Me.btnBackgroundColor.Text = "背景色"
        Me.preToolTip.SetToolTip(Me.btnBackgroundColor, "プレビューの背景色を変更します")
        Me.btnBackgroundColor.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 423)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(631, 12)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "スキンのプレビュー画面です。いろいろな機能も搭載してますので、詳細はマウスをあてて出てくるツールチップをご覧ください"
        '
        'srcH
        '
        Me.srcH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.srcH.Cursor = System.Windows.Forms.Cursors.Default
        Me.srcH.Location = New System.Drawing.Point(12, 388)
        Me.srcH.Name = "srcH"
        Me.srcH.Size = New System.Drawing.Size(350, 17)
        Me.srcH.TabIndex = 44
        '
        'srcV
        '
        Me.srcV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.srcV.Cursor = System.Windows.Forms.Cursors.Default
        Me.srcV.Location = New System.Drawing.Point(363, 37)
        Me.srcV.Maximum = 250
        Me.srcV.Name = "srcV"
        Me.srcV.Size = New System.Drawing.Size(17, 350)
        Me.srcV.TabIndex = 45
        '
        'frmPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 444)
        Me.Controls.Add(Me.btnBackgroundColor)
        Me.Controls.Add(Me.btnStopStart)
        Me.Controls.Add(Me.btnZoomClear)
        Me.Controls.Add(Me.btnZoomOut)
        Me.Controls.Add(Me.btnZoomIn)
        Me.Controls.Add(Me.chkClarity)
        Me.Controls.Add(Me.chkLine)
        Me.Controls.Add(Me.chkMove)
        Me.Controls.Add(Me.srcV)
        Me.Controls.Add(Me.srcH)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CheckTopmost)
        Me.Controls.Add(Me.lblBaseCheck)
        Me.Controls.Add(Me.lblWeek)
        Me.Controls.Add(Me.lblDay)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.trcMonth)
        Me.Controls.Add(Me.trcDay)
        Me.Controls.Add(Me.trcWeek)
        Me.Controls.Add(Me.btnRight)
        Me.Controls.Add(Me.btnLeft)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.txtMove)
        Me.Controls.Add(Me.lblSecond)
        Me.Controls.Add(Me.lblMinute)
        Me.Controls.Add(Me.lblHour)
        Me.Controls.Add(Me.trcHour)
        Me.Controls.Add(Me.trcMinute)
        Me.Controls.Add(Me.trcSecond)
        Me.Controls.Add(Me.picPreview)
        Me.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPreview"
        Me.ShowIcon = False
        Me.Text = "プレビューウィンドウ"
        Me.preToolTip.SetToolTip(Me, "スキンのプレビューウィンドウです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "実際にど" & _
                "う表示されるか確認しながら、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "位置の微調整などを行えます。")
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trcHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trcMinute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trcSecond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trcMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trcDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trcWeek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents tmrMain As System.Windows.Forms.Timer
    Friend WithEvents tmrAnimation As System.Windows.Forms.Timer
    Friend WithEvents tmrAnimationLoop As System.Windows.Forms.Timer
    Friend WithEvents btnRight As System.Windows.Forms.Button
    Friend WithEvents btnLeft As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents txtMove As System.Windows.Forms.TextBox
    Friend WithEvents lblSecond As System.Windows.Forms.Label
    Friend WithEvents lblMinute As System.Windows.Forms.Label
    Friend WithEvents lblHour As System.Windows.Forms.Label
    Friend WithEvents trcHour As System.Windows.Forms.TrackBar
    Friend WithEvents trcMinute As System.Windows.Forms.TrackBar
    Friend WithEvents trcSecond As System.Windows.Forms.TrackBar
    Friend WithEvents lblWeek As System.Windows.Forms.Label
    Friend WithEvents lblDay As System.Windows.Forms.Label
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents trcMonth As System.Windows.Forms.TrackBar
    Friend WithEvents trcDay As System.Windows.Forms.TrackBar
    Friend WithEvents trcWeek As System.Windows.Forms.TrackBar
    Friend WithEvents lblBaseCheck As System.Windows.Forms.Label
    Friend WithEvents preToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CheckTopmost As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents srcH As System.Windows.Forms.HScrollBar
    Friend WithEvents srcV As System.Windows.Forms.VScrollBar
    Friend WithEvents chkMove As System.Windows.Forms.CheckBox
    Friend WithEvents chkLine As System.Windows.Forms.CheckBox
    Friend WithEvents chkClarity As System.Windows.Forms.CheckBox
    Friend WithEvents btnZoomClear As System.Windows.Forms.Button
    Friend WithEvents btnZoomOut As System.Windows.Forms.Button
    Friend WithEvents btnZoomIn As System.Windows.Forms.Button
    Friend WithEvents btnStopStart As System.Windows.Forms.CheckBox
    Friend WithEvents btnBackgroundColor As System.Windows.Forms.Button
End Class
End Namespace
