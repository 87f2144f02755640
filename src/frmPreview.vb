' Shows a zoomable live preview of the skin being edited and lets the user move the selected layer
' on it. Everything is driven by a simulated time held in datTime. The main timer advances it a
' second per tick and starts one-shot animations at set moments, and the trackbars set it
' directly. Each change ends in ImageDrawMain, which hands the time, the animation counters and
' the display options to the clock object, takes back its bitmap, scales it by the zoom and paints
' it into the picture box. Nothing appears until setSkin has read the skin from SkinSetting, built
' bmpBase and sized the animation tables. Drags move the layer through TemporaryLayer and are
' written to SkinSetting's X and Y boxes on mouse up, while the arrow keys and buttons edit those
' boxes directly.
Imports System.Drawing.Drawing2D

Namespace SkinMaker
Public Class frmPreview
    ''' <summary>
    ''' Starts at the current clock time on load; after that it moves only through timer ticks and
    ''' the trackbars, never by reading the system clock again.
    ''' </summary>
    Dim datTime As DateTime                 '表示時刻

    ''' <summary>
    ''' The displayed width of the skin is intBaseSize times intZoom pixels, whatever the skin's own
    ''' width; at zoom 7 that is 350 pixels. The same value is also passed to the clock as its base
    ''' size.
    ''' </summary>
    Dim intBaseSize As Integer = 50         '基本設定：等倍時の縮小値
    ''' <summary>
    ''' Load and the reset button set it to 7. The zoom-out button keeps it at 1 or more.
    ''' </summary>
    Dim intZoom As Integer                  '実際の縮小値

    '各種アニメーション（１ループ系）リスト(動的)
    Dim intAnimationListNormal As New Hashtable
    'アニメーション用ループ所定数とインスタンスは無し
    Dim intAnimationListNormalMax As New Hashtable

    '各種アニメーション（ループ系）リスト(動的)
    Dim intAnimationListLoop As New Hashtable
    '各種ループアニメーション所定数
    Dim intAnimationListLoopMax As New Hashtable

    '前回取得秒数（常に秒数を見ていること）
    Dim intOldSec As Integer = -1

    'ズーム中スクロールH
    Dim intScrollH As Integer = 0
    'ズーム中スクロールV
    Dim intScrollV As Integer = 0


    '背景イメージ
    Dim bmpBase As Bitmap

    'レイヤー
    Dim SkinImg As New Hashtable
    Dim SkinSnd As New Hashtable
    ''' <summary>
    ''' Holds the layers in the reverse order of SkinSetting's layer list, each one cloned. Its
    ''' indexes are the keys of the loop-animation tables.
    ''' </summary>
    Dim arrSkinXml() As SkinStructure
    Dim AnimeXml As Hashtable
    Dim DigitalXml As Hashtable
    Dim TextXml As Hashtable
    Dim RandomXml As Hashtable
    Dim strBase As New SkinBase

    'マウス状態
    Dim flgMouseDown As Boolean = False

    'マウス状態
    Dim pntMouse As New Point
    ''' <summary>
    ''' The layer position read from SkinSetting's X and Y boxes at mouse down. A drag adds the
    ''' converted pointer offset to this point, so each move is measured from the press and offsets
    ''' do not pile up.
    ''' </summary>
    Dim pntObject As New Point

    'プレビュー背景色
    Dim intBackgroundColor As Integer = Color.WhiteSmoke.ToArgb

    'ここでオブジェクトの宣言
    Dim clock As New SolmeTix.Clock.clsCreateClockBitmap

    Public Sub New()
        InitializeComponent()
        ' All six trackbars share one Scroll handler, which rebuilds the whole date from every bar
        ' at once.
        AddHandler trcHour.Scroll, AddressOf trcHour_Scroll
        AddHandler trcMinute.Scroll, AddressOf trcHour_Scroll
        AddHandler trcSecond.Scroll, AddressOf trcHour_Scroll
        AddHandler trcMonth.Scroll, AddressOf trcHour_Scroll
        AddHandler trcDay.Scroll, AddressOf trcHour_Scroll
        AddHandler trcWeek.Scroll, AddressOf trcHour_Scroll
    End Sub

    ''' <summary>
    ''' Sets the preview time to what the bars show. A day past the month's end runs into the next
    ''' month, and the weekday bar moves the day within the same week.
    ''' </summary>
    Private Sub trcHour_Scroll(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The weekday shift is measured against the old datTime before it is replaced. Moving the
        ' bar from Wednesday (3) to Friday (5) adds 2 days on top of the chosen day.
        Dim intWeekMove As Integer = trcWeek.Value - datTime.DayOfWeek
        ' For example, month 2 and day 31 in a non-leap year give 1 February plus 30 days, which
        ' is 3 March. TimeDraw then moves the bars to match that date.
        datTime = New DateTime(datTime.Year, trcMonth.Value, 1, trcHour.Value, trcMinute.Value, trcSecond.Value).AddDays(trcDay.Value - 1 + intWeekMove)
        TimeDraw()
    End Sub

    '初期化
    '-----------------------------------------------------------------------
    Private Sub frmPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '時刻をフォームに読み込む
        datTime = DateTime.Now
        ' The timers tick on the UI thread, so their handlers run only after Load has returned,
        ' which means after setSkin has finished.
        tmrMain.Start()
        tmrAnimationLoop.Start()
        tmrAnimation.Start()
        ' Must be set before WinResize, which computes the scroll ranges from it.
        intZoom = 7

        ' On first load bmpBase is still Nothing here, so the draw inside WinResize does nothing.
        ' The first visible frame comes from a later tick or control event.
        WinResize()
        setSkin()

        intBackgroundColor = Color.WhiteSmoke.ToArgb
    End Sub
    '-----------------------------------------------------------------------

    'タイマー
    '-----------------------------------------------------------------------
    Private Sub tmrMain_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrMain.Tick
        ' Ticks are ignored when the interval is under a second, so simulated time advances one
        ' second per tick only at a one-second or slower interval.
        If Me.tmrMain.Interval >= 1000 Then
            datTime = datTime.AddSeconds(1)

            Dim intMinute As Integer
            Dim intSecond As Integer

            intSecond = datTime.Second
            intMinute = datTime.Minute

            ' The starting value of -1 makes the first tick count as a new second.
            If intOldSec <> intSecond Then
                'それ以外の動き
                If intSecond = 0 Or intSecond = 30 Then
                    ' Setting a slot to 0 starts that one-shot animation at its first frame;
                    ' tmrAnimation_Tick steps it and returns it to -1 when it ends. Slot 1 starts
                    ' at seconds 0 and 30.
                    intAnimationListNormal(1) = 0
                End If
                If intSecond = 0 Then
                    ' Slot 3 starts once a minute.
                    intAnimationListNormal(3) = 0
                End If
                ' Slots 4 to 7 start at the top of every 5th, 10th, 15th and 30th minute. At
                ' 12:30:00, for example, slots 1, 3, 4, 5, 6 and 7 all start together.
                If intSecond = 0 And intMinute Mod 5 = 0 Then
                    intAnimationListNormal(4) = 0
                End If
                If intSecond = 0 And intMinute Mod 10 = 0 Then
                    intAnimationListNormal(5) = 0
                End If
                If intSecond = 0 And intMinute Mod 15 = 0 Then
                    intAnimationListNormal(6) = 0
                End If
                If intSecond = 0 And intMinute Mod 30 = 0 Then
                    intAnimationListNormal(7) = 0
                End If
                ' Slot 8 starts on the hour. It always coincides with slots 1 and 3 to 7.
                If intSecond = 0 And intMinute = 0 Then
                    intAnimationListNormal(8) = 0
                End If

                ' When the clock reports a layer change, slot 10 starts, and slot 9 starts too
                ' unless getStartUpAftermath is true.
                If clock.getLayerChange Then
                    '追加  レイヤー操作を行ったとき、このオブジェクトがさい起動後初めてのとき、
                    '表示するようないつものアニメーション
                    If Not clock.getStartUpAftermath Then
                        intAnimationListNormal(9) = 0
                    End If
                    intAnimationListNormal(10) = 0
                End If

                intOldSec = intSecond
            End If
            ' Redraws on every counted tick, whether or not any animation was started.
            TimeDraw()
        End If
    End Sub

    '画像描画
    '-----------------------------------------------------------------------
    Private Sub TimeDraw()
        ' Setting the trackbar values here does not raise their Scroll events, which fire only on
        ' user moves, so trcHour_Scroll is not re-entered; the bars and labels simply follow
        ' datTime.
        trcMonth.Value = datTime.Month
        lblMonth.Text = datTime.Month & "月"

        trcDay.Value = datTime.Day
        lblDay.Text = datTime.Day & "日"

        trcWeek.Value = datTime.DayOfWeek
        lblWeek.Text = datTime.DayOfWeek & "曜日"

        trcHour.Value = datTime.Hour
        lblHour.Text = datTime.Hour & "時"

        trcMinute.Value = datTime.Minute
        lblMinute.Text = datTime.Minute & "分"

        trcSecond.Value = datTime.Second
        lblSecond.Text = datTime.Second & "秒"

        '画像描画
        ImageDrawMain(datTime)
    End Sub
    '-----------------------------------------------------------------------

    'スキン設定
    '-----------------------------------------------------------------------
    Public Sub setSkin()
        'スキン設定
        Dim intCount As Integer = 0

        ' The skin data is read from SkinSetting on every call, so calling setSkin again picks up
        ' edits made there.
        Dim hasSkinConfig As Hashtable = SkinSetting.hasSkin
        AnimeXml = SkinSetting.hasAnime
        DigitalXml = SkinSetting.hasDigital
        strBase = SkinSetting.strBase
        TextXml = SkinSetting.hasText
        RandomXml = SkinSetting.hasRandom

        SkinImg = SkinSetting.SkinImg
        SkinSnd = SkinSetting.SkinSnd
        Try
            ' If the base image is under 100 pixels in height or width, lblBaseCheck is shown and
            ' the method leaves before bmpBase is rebuilt. The preview then keeps its earlier
            ' bitmap, or stays blank if none was built. Any exception in this check is ignored.
            If strBase.SkinImageSizeHeight < 100 Then
                lblBaseCheck.Visible = True
                Exit Sub
            End If
            If strBase.SkinImageSizeWidth < 100 Then
                lblBaseCheck.Visible = True
                Exit Sub
            End If
            lblBaseCheck.Visible = False
        Catch ex As Exception
        End Try

        Try
            ' In this class bmpBase is read only for its width, its height and whether it exists.
            ' If creating it fails, the method returns with the animation tables unchanged.
            bmpBase = New Bitmap(strBase.SkinImageSizeWidth, strBase.SkinImageSizeHeight)
        Catch ex As Exception
            Exit Sub
        End Try

        ReDim arrSkinXml(hasSkinConfig.Keys.Count - 1)

        '各種アニメーション（ループ系）リスト(動的)
        intAnimationListLoop.Clear()
        ' The loop tables are replaced on each call, so layers removed since the last call keep no
        ' counters.
        intAnimationListLoop = New Hashtable
        '各種ループアニメーション所定数
        intAnimationListLoopMax.Clear()
        intAnimationListLoopMax = New Hashtable

        '各通常アニメーション最大数
        intAnimationListNormalMax(0) = 0
        ' Slots 0 to 10 are the one-shot animation kinds. Their maximums start at 0 and are raised
        ' below to the longest frame count of any layer of that kind.
        intAnimationListNormalMax(1) = 0
        intAnimationListNormalMax(2) = 0
        intAnimationListNormalMax(3) = 0
        intAnimationListNormalMax(4) = 0
        intAnimationListNormalMax(5) = 0
        intAnimationListNormalMax(6) = 0
        intAnimationListNormalMax(7) = 0
        intAnimationListNormalMax(8) = 0
        intAnimationListNormalMax(9) = 0
        intAnimationListNormalMax(10) = 0

        '各通常アニメーション状態
        intAnimationListNormal(0) = -1
        ' -1 marks a slot as idle.
        intAnimationListNormal(1) = -1
        intAnimationListNormal(2) = -1
        intAnimationListNormal(3) = -1
        intAnimationListNormal(4) = -1
        intAnimationListNormal(5) = -1
        intAnimationListNormal(6) = -1
        intAnimationListNormal(7) = -1
        intAnimationListNormal(8) = -1
        intAnimationListNormal(9) = -1
        intAnimationListNormal(10) = -1

        ' The index counts down but reads list item Count - intCount - 1, so the array is the list
        ' reversed. With three layers, array index 2 holds list item 0 and index 0 holds list item
        ' 2.
        For intCount = SkinSetting.lstLayer.Items.Count - 1 To 0 Step -1
            Dim layerConfig As SkinStructure = hasSkinConfig(SkinSetting.lstLayer.Items(SkinSetting.lstLayer.Items.Count - intCount - 1))

            arrSkinXml(intCount) = layerConfig.Clone

            'アニメーションがあれば処理をする
            If arrSkinXml(intCount).LayerAnimeID <> "" Then
                'アニメーションが有効なものなら処理する
                If arrSkinXml(intCount).LayerAnimeType <> SkinXML.AnimeCondition.DactivityAnime Then
                    'アニメーションがループなら
                    If arrSkinXml(intCount).LayerAnimeType = SkinXML.AnimeCondition.LoopAnime Then
                        Dim animeConfig As SkinAnimation = AnimeXml(arrSkinXml(intCount).LayerAnimeID)
                        '各種アニメーション（ループ系）に追加列ずつの状態を記録しておく
                        intAnimationListLoop.Add(intCount, 0)
                        ' Each looping layer gets its own counter, keyed by its array index and
                        ' starting at frame 0, with a maximum equal to its frame count.
                        intAnimationListLoopMax.Add(intCount, animeConfig.AnimationImageID.Length)
                    Else    'アニメーションがノーマルなら
                        Dim animeConfig As SkinAnimation = AnimeXml(arrSkinXml(intCount).LayerAnimeID)
                        ' For one-shot layers the animation type itself is the slot number, so
                        ' layers of the same type share one counter. Its maximum is the longest of
                        ' their frame counts; frame counts of 3 and 5 give a maximum of 5.
                        If intAnimationListNormalMax(arrSkinXml(intCount).LayerAnimeType) < animeConfig.AnimationImageID.Length Then
                            intAnimationListNormalMax(arrSkinXml(intCount).LayerAnimeType) = animeConfig.AnimationImageID.Length
                        End If
                    End If
                End If
            End If
        Next intCount
        clock.setXml(arrSkinXml, AnimeXml, DigitalXml, TextXml, RandomXml, strBase)
        clock.setImage(SkinImg)
        clock.setSound(SkinSnd)
        clock.setXml(arrSkinXml)
    End Sub
    '-----------------------------------------------------------------------


    Private Sub ImageDrawMain(ByVal dat As DateTime)
        ' Builds one frame: the clock renders the skin at its own size, an outline may be added,
        ' and the result is scaled, shifted by the scroll bars and painted over the background
        ' colour.
        Dim drawingBitmap As Bitmap
        Dim drawingGraphics As Graphics
        Dim drawingBitmapR As Bitmap
        Dim drawingGraphicsR As Graphics
        Dim dblScale As Double

        '画像が空なら終了
        If IsNothing(bmpBase) Then Exit Sub

        Dim strLayerName As String = ""
        'ロックレイヤーかチェック
        If SkinSetting.lstLayer.SelectedIndex <> -1 Then
            ' With a layer selected, its name and TemporaryLayer go to the clock on every frame,
            ' which is how a drag shows before it is committed. With no layer selected the name
            ' stays empty for the line and clarity options.
            strLayerName = SkinSetting.lstLayer.Items(SkinSetting.lstLayer.SelectedIndex)
            clock.setTemporaryLayer(TemporaryLayer, strLayerName)
        End If

        '最終に使用する情報をセット
        clock.setBaseSize(intBaseSize)
        ' Passes the live counter tables, which the two animation timers change between frames.
        clock.setAnimation(intAnimationListNormal, intAnimationListLoop)

        '秒針を刻むか刻まないか
        clock.setDigitalStatus(False, False, False)

        '文字、ランダムはプレビューも同期のウリ！
        clock.setEtcSettings(False, True)

        '補助線を入れるか入れないか
        clock.setAuxiliaryLine(chkLine.Checked Or flgMouseDown, strLayerName)

        'クリアー
        clock.setClarity(chkClarity.Checked, strLayerName)

        'タイマーに時間を送り、今この瞬間のVistaClockのイメージを自動でつくる
        clock.setTime(dat)

        'いざ、画像作成！！
        drawingBitmap = clock.Flip()

        'ズームズーム
        dblScale = CDbl(intBaseSize * intZoom) / bmpBase.Width

        ' dblScale maps the skin width onto intBaseSize times intZoom. A 200-pixel skin at zoom 7
        ' gives 350 / 200 = 1.75, and the same factor scales the height, so the aspect ratio is
        ' kept.
        drawingGraphics = Graphics.FromImage(drawingBitmap)

        '外枠
        If chkLine.Checked Then
            ' The outline is drawn at the skin's edges on the unscaled frame, so it scales with
            ' the skin. The final point (0, 1) closes the rectangle down the left edge.
            drawingGraphics.DrawLines(Pens.Blue, _
                                      New Point() _
                                      {New Point(0, 0), _
                                      New Point(bmpBase.Width - 1, 0), _
                                      New Point(bmpBase.Width - 1, bmpBase.Height - 1), _
                                      New Point(0, bmpBase.Height - 1), _
                                      New Point(0, 1)})
        End If

        'ピクチャーサイズに合わせた白ブランク作成
        drawingBitmapR = New Bitmap(picPreview.Width, picPreview.Height)
        ' The frame is composed off-screen at the picture box's size and copied with a single
        ' DrawImage, so the box never shows the background without the skin.
        drawingGraphicsR = Graphics.FromImage(drawingBitmapR)

        'まず白紙に
        Using brsBackground As New SolidBrush(Color.FromArgb(intBackgroundColor))
            drawingGraphicsR.FillRectangle(brsBackground, 0, 0, picPreview.Width, picPreview.Height)
        End Using

        '上に描画
        drawingGraphicsR.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        ' Subtracting the scroll values shifts the scaled frame up and left. With the horizontal
        ' bar at 50, skin column 0 lands at x = -50 and is cut off.
        drawingGraphicsR.DrawImage(drawingBitmap, 0 - srcH.Value, 0 - srcV.Value, CInt(drawingBitmap.Width * dblScale), CInt(drawingBitmap.Height * dblScale))

        Using grpPreview As Graphics = picPreview.CreateGraphics
            grpPreview.DrawImage(drawingBitmapR, 0, 0)
        End Using

        ' Both bitmaps and both graphics objects are created for each frame and disposed here, so
        ' nothing is kept between frames.
        drawingBitmap.Dispose()
        drawingGraphics.Dispose()

        drawingBitmapR.Dispose()
        drawingGraphicsR.Dispose()
    End Sub
    '-----------------------------------------------------------------------

    Private Sub ObjectMove(ByVal KeyCode As Keys)
        '画像が空なら終了
        If IsNothing(bmpBase) Then Exit Sub
        ' A locked layer stays where it is.
        If LayerLock Then Exit Sub

        Dim frmTxt As TextBox

        ' Moves the layer by one skin pixel by editing SkinSetting's X and Y boxes. Up lowers Y
        ' because Y grows downward. Any other key changes nothing but still redraws.
        Select Case KeyCode
            Case Keys.Up
                frmTxt = SkinSetting.txtY
                frmTxt.Text = CDbl(frmTxt.Text) - 1
            Case Keys.Down
                frmTxt = SkinSetting.txtY
                frmTxt.Text = CDbl(frmTxt.Text) + 1
            Case Keys.Left
                frmTxt = SkinSetting.txtX
                frmTxt.Text = CDbl(frmTxt.Text) - 1
            Case Keys.Right
                frmTxt = SkinSetting.txtX
                frmTxt.Text = CDbl(frmTxt.Text) + 1
        End Select
        ImageDrawMain(datTime)
    End Sub

    Private Sub txtMove_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMove.KeyDown
        ObjectMove(e.KeyCode)
    End Sub

    '矢印ボタン時の移動
    '-----------------------------------------------------------------------
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        ObjectMove(Keys.Up)
    End Sub
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        ObjectMove(Keys.Down)
    End Sub
    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click
        ObjectMove(Keys.Left)
    End Sub
    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click
        ObjectMove(Keys.Right)
    End Sub
    '-----------------------------------------------------------------------

    '定型アニメーション処理
    '-----------------------------------------------------------------------
    Private Sub tmrAnimation_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAnimation.Tick
        ' Steps every running slot once per tick. With a maximum of 3, a slot goes 0, 1, 2, 3, 4
        ' and then becomes -1 on the next tick, so the clock sees values up to one above the
        ' maximum.
        Dim boolTimerStatus As Boolean = False
        Dim intLayerNumber As Integer

        For intLayerNumber = 0 To 10
            If Not intAnimationListNormal(intLayerNumber) = -1 Then
                If intAnimationListNormalMax(intLayerNumber) >= intAnimationListNormal(intLayerNumber) Then
                    intAnimationListNormal(intLayerNumber) += 1
                    boolTimerStatus = True
                Else
                    intAnimationListNormal(intLayerNumber) = -1
                End If
            End If
        Next

        ' Redraws only if some slot advanced. The tick that returns the last slot to -1 does not
        ' redraw.
        If boolTimerStatus Then
            TimeDraw()
        End If
    End Sub
    '-----------------------------------------------------------------------

    'ループアニメーション処理
    '-----------------------------------------------------------------------
    Private Sub tmrAnimationLoop_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAnimationLoop.Tick
        '無ければ返す
        If intAnimationListLoop.Count = 0 Then Exit Sub

        ' Draws the current frames first and advances them afterwards, so each counter is shown at
        ' 0 before its first step. An exception ends the tick quietly, and if it comes before the
        ' swap below the counters stay as they were.
        Try
            If intAnimationListLoop.Count Then
                TimeDraw()
            End If
            'アニメーションの番号を進める
            Dim intAnimationListLoopTemp As Hashtable = intAnimationListLoop.Clone
            ' The counters are stepped in a copy because changing a Hashtable while enumerating
            ' its Keys throws; the copy then replaces the table. A layer with 4 frames cycles 0,
            ' 1, 2, 3, 0.
            For Each intDat As Integer In intAnimationListLoop.Keys
                'アニメーションの番号を進める
                intAnimationListLoopTemp(intDat) += 1
                'もし所定数より大きくなったら０番へ
                If intAnimationListLoopTemp(intDat) >= intAnimationListLoopMax(intDat) Then
                    intAnimationListLoopTemp(intDat) = 0
                End If
            Next
            intAnimationListLoop.Clear()
            intAnimationListLoop = intAnimationListLoopTemp.Clone
            intAnimationListLoopTemp.Clear()
        Catch ex As Exception
        End Try
    End Sub
    '-----------------------------------------------------------------------

    'ドラッグでの画像移動
    '-----------------------------------------------------------------------
    Private Sub picPreview_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPreview.MouseMove
        ' With chkMove checked, a drag pans the view instead of moving the layer.
        If chkMove.Checked Then
            '位置移動システムがオンならば、スクロールを動かしスキンを再表示する
            'ただし動かしてる間はどうやってもスキン本来の位置は動かない
            If flgMouseDown Then
                Dim i As Integer
                Dim j As Integer

                ' Dragging 15 pixels right from a starting scroll of 40 gives 25, so the image
                ' follows the pointer. A value outside 0 to the bar's Maximum is skipped rather
                ' than clamped, so that bar keeps its last value.
                i = intScrollH - (e.X - pntMouse.X)
                j = intScrollV - (e.Y - pntMouse.Y)

                If i >= 0 And i <= srcH.Maximum Then
                    srcH.Value = i
                End If
                If j >= 0 And j <= srcV.Maximum Then
                    srcV.Value = j
                End If

                ImageDrawMain(datTime)
            End If
        Else
            '位置移動システムオフならば、ドラッグ座標に従い選択されている
            'レイヤーの移動をする
            If LayerLock Then Exit Sub
            If flgMouseDown Then
                ' A drag with any button other than the left ends here with flgMouseDown cleared.
                ' The following MouseUp then copies nothing into the X and Y boxes.
                If e.Button <> Windows.Forms.MouseButtons.Left Then
                    flgMouseDown = False
                    Exit Sub
                End If

                Dim i As Integer
                Dim j As Integer

                ' Converts the mouse offset from screen pixels to skin pixels by undoing the zoom,
                ' which scales both axes by the width. With a 200-pixel-wide skin shown at 350
                ' pixels, a 35-pixel drag moves the layer 20. The result is rounded on assignment to
                ' Integer.
                i = ((e.X - pntMouse.X) * bmpBase.Width) / (intBaseSize * intZoom)
                j = ((e.Y - pntMouse.Y) * bmpBase.Width) / (intBaseSize * intZoom)

                'ＣＴＲＬを押していたら
                If (System.Windows.Forms.Control.ModifierKeys And Keys.Control) = Keys.Control Then
                    ' Ctrl keeps only the larger of the two offsets, so 12 and -5 become 12 and 0.
                    ' On a tie, X is dropped.
                    If Math.Abs(i) > Math.Abs(j) Then
                        j = 0
                    Else
                        i = 0
                    End If
                End If

                'SHIFTを押していたら2掛ける
                If (System.Windows.Forms.Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    ' Shift halves the move. The Double result is rounded to even on assignment,
                    ' so 5 becomes 2 and 7 becomes 4.
                    i = i / 2
                    j = j / 2
                End If

                ' Only TemporaryLayer changes while dragging. SkinSetting gets the position on
                ' mouse up.
                TemporaryLayer.LayerX = pntObject.X + i
                TemporaryLayer.LayerY = pntObject.Y + j

                ImageDrawMain(datTime)
            End If
        End If
    End Sub
    Private Sub picPreview_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPreview.MouseDown
        ' Records the pointer, the layer position and both scroll values as the start of a drag;
        ' every MouseMove offset is measured from these.
        pntMouse = e.Location
        pntObject = New Point(SkinSetting.txtX.Text, SkinSetting.txtY.Text)
        flgMouseDown = True
        intScrollH = srcH.Value
        intScrollV = srcV.Value
    End Sub
    Private Sub picPreview_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPreview.MouseUp
        ' Commits a drag by writing TemporaryLayer's X and Y into SkinSetting's boxes. This also
        ' runs after a pan, writing back whatever position TemporaryLayer holds.
        If flgMouseDown Then
            flgMouseDown = False

            Dim i As Integer
            Dim j As Integer

            i = TemporaryLayer.LayerX
            j = TemporaryLayer.LayerY

            SkinSetting.txtX.Text = i
            SkinSetting.txtY.Text = j
        End If
    End Sub
    '-----------------------------------------------------------------------

    '画面終了時に操作しない
    '-----------------------------------------------------------------------
    Private Sub frmPreview_disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Keeps SkinSetting's preview menu item unchecked once this window is gone.
        SkinSetting.mnuPreview.Checked = False
    End Sub
    '-----------------------------------------------------------------------

    '位置変更の補助になる機能
    '-----------------------------------------------------------------------
    Private Sub CheckTopmost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckTopmost.CheckedChanged
        If CheckTopmost.Checked Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub

    ''' <summary>
    ''' These option and scroll handlers only redraw; ImageDrawMain reads the checkbox and scroll
    ''' values itself.
    ''' </summary>
    Private Sub chkLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLine.CheckedChanged
        ImageDrawMain(datTime)
    End Sub

    Private Sub srcV_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles srcV.Scroll
        ImageDrawMain(datTime)
    End Sub

    Private Sub srcH_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles srcH.Scroll
        ImageDrawMain(datTime)
    End Sub

    Private Sub chkClarity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClarity.CheckedChanged
        ImageDrawMain(datTime)
    End Sub

    '-----------------------------------------------------------------------

    'リサイズ
    '-----------------------------------------------------------------------
    Private Sub frmPreview_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        WinResize()
    End Sub

    '-----------------------------------------------------------------------

    'ズーム機能
    '-----------------------------------------------------------------------
    Private Sub WinResize()
        Dim intZoomV As Integer = 0
        Dim intZoomH As Integer = 0

        ' Each scroll range is how far the zoomed skin overflows the picture box, or 0 when it
        ' fits. A 350-pixel skin in a 300-pixel-wide box gives srcH.Maximum 50. Both ranges use
        ' intBaseSize * intZoom as the displayed extent.
        If intBaseSize * intZoom - (picPreview.Height) >= 0 Then
            intZoomV = intBaseSize * intZoom - (picPreview.Height)
        End If

        If intBaseSize * intZoom - (picPreview.Width) >= 0 Then
            intZoomH = intBaseSize * intZoom - (picPreview.Width)
        End If

        'ボーダーを変更する
        srcV.Height = picPreview.Height
        ' The bars are resized to follow the picture box on every window resize.
        srcH.Width = picPreview.Width

        srcV.Maximum = intZoomV
        srcH.Maximum = intZoomH
        srcV.Minimum = 0
        srcH.Minimum = 0

        ImageDrawMain(datTime)
    End Sub

    Private Sub btnZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomIn.Click
        ' There is no upper bound here. Each step adds intBaseSize, 50 pixels, to the displayed
        ' width.
        intZoom = intZoom + 1
        WinResize()
        ImageDrawMain(datTime)
    End Sub

    Private Sub btnZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomOut.Click
        intZoom = intZoom - 1
        ' Zoom stays at 1 or above; at 0 the skin would be drawn at zero size.
        If intZoom <= 0 Then intZoom = 1
        WinResize()
        ImageDrawMain(datTime)
    End Sub

    Private Sub btnZoomClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomClear.Click
        ' Returns to the starting scale of 350 pixels wide.
        intZoom = 7
        WinResize()
        ImageDrawMain(datTime)
    End Sub
    '-----------------------------------------------------------------------

    '停止機能
    '-----------------------------------------------------------------------
    Private Sub btnStopStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopStart.CheckedChanged
        ' Checked means paused. All three timers stop, so time and animations freeze, while the
        ' trackbars, drags and scrolling still redraw.
        If btnStopStart.Checked Then
            tmrMain.Stop()
            tmrAnimationLoop.Stop()
            tmrAnimation.Stop()
            btnStopStart.Text = "開始"
        Else
            tmrMain.Start()
            tmrAnimationLoop.Start()
            tmrAnimation.Start()
            btnStopStart.Text = "停止"
        End If
    End Sub
    '-----------------------------------------------------------------------

    '背景色変更機能
    '-----------------------------------------------------------------------
    Private Sub btnBackgroundColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackgroundColor.Click
        Dim dlgColorB As New ColorDialog

        ' The dialog opens on the current colour, and its Color is read back whatever the result,
        ' so Cancel leaves the colour unchanged. The new colour appears at the next redraw, which
        ' this handler does not trigger.
        dlgColorB.Color = Color.FromArgb(intBackgroundColor)
        dlgColorB.ShowDialog()
        intBackgroundColor = dlgColorB.Color.ToArgb
    End Sub
    '-----------------------------------------------------------------------

    Public Property ToolTip() As Boolean

        Get
            Return _ToolTip
        End Get
        Set(ByVal value As Boolean)
            _ToolTip = value
            ' Turns the whole tooltip component on or off, not just one tip.
            preToolTip.Active = _ToolTip
        End Set
    End Property
    Public Property LayerLock() As Boolean

        Get
            Return _LayerLock
        End Get
        Set(ByVal value As Boolean)
            ' The cursor and tooltip change here; the layer drag and ObjectMove read the lock.
            _LayerLock = value
            If value Then
                picPreview.Cursor = Cursors.No
                preToolTip.SetToolTip(picPreview, "プレビュー画面です。設定したスキンは、このように表示されます。" & vbCrLf & _
                    "現在このレイヤーはロック状態にされているため" & vbCrLf & _
                    "移動調整させることができません。")
            Else
                picPreview.Cursor = Cursors.Hand
                preToolTip.SetToolTip(picPreview, "プレビュー画面です。設定したスキンは、このように表示されます。" & vbCrLf & _
                    "またこのプレビュー画面上で、マウスドラッグにより選択レイヤーを" & vbCrLf & _
                    "移動調整させることができます。")
            End If
        End Set
    End Property

    Dim _ToolTip As Boolean
    Dim _LayerLock As Boolean

    '暫定的なレイヤー情報
    Dim _TemporaryLayer As SkinStructure
    ''' <summary>
    ''' The setter stores value.Clone rather than the caller's object. The getter returns the stored
    ''' object itself, so the drag's LayerX and LayerY changes land in it directly.
    ''' </summary>
    Public Property TemporaryLayer() As SkinStructure
        Get
            Return _TemporaryLayer
        End Get
        Set(ByVal value As SkinStructure)
            _TemporaryLayer = value.Clone
        End Set
    End Property
End Class
End Namespace
