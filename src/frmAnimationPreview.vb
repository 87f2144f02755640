' Plays a looping preview of the frames listed in frmAnimation on a timer. Each tick draws one
' frame onto a new bitmap over a grid. The frame is centred and shifted by that frame's move
' point, outlined, and swapped into the picture box before the counter advances. setInterval and
' setPreviewType only store values, and later ticks read them.
Namespace SkinMaker
Public Class frmAnimationPreview
    Dim intAnimationCount As Integer = 0
    Dim intInterval As Integer = 50
    Dim intPreviewType As Integer = 1
    Private Sub tmrAnimation_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAnimation.Tick
        ' The counter passes the last list index once every frame has been shown, so it wraps to
        ' 0. Only type 1 skips this tick and waits a second before restarting; other types draw
        ' frame 0 at once.
        If frmAnimation.lstAnimationImage.Items.Count - 1 < intAnimationCount Then
            intAnimationCount = 0
            If intPreviewType = 1 Then
                tmrAnimation.Interval = 1000
                Exit Sub
            End If
        End If
        Dim bm As Bitmap = New Bitmap(picAnimationImage.Width, picAnimationImage.Height)
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bm)
        ' The centres are rounded to Integer, so a 201-pixel width gives 100.
        Dim PictureBoxCenterX As Integer = bm.Width / 2
        Dim PictureBoxCenterY As Integer = bm.Height / 2
        g.DrawRectangle(Drawing.Pens.White, New Rectangle(0, 0, bm.Width, bm.Height))
        Dim i As Integer
        ' Gray lines every 10 pixels form a grid that makes the frame offset visible.
        For i = 0 To bm.Width / 10
            g.DrawLine(System.Drawing.Pens.Gray, i * 10, 0, i * 10, bm.Height)
        Next
        For i = 0 To bm.Height / 10
            g.DrawLine(System.Drawing.Pens.Gray, 0, i * 10, bm.Width, i * 10)
        Next
        Try
            Dim sa As SkinAnimation = frmAnimation.hasAnime.Item(frmAnimation.oldName)

            ' Move points are kept per frame index in the animation looked up by
            ' frmAnimation.oldName.
            Dim movePt As Point = sa.MovePoint(intAnimationCount)
            If IsNothing(movePt) Then
                movePt = New Point(0, 0)
                sa.MovePoint(intAnimationCount) = movePt
            End If
            Dim imgFrame As Object = frmAnimation.SkinImg.Item(frmAnimation.lstAnimationImage.Items.Item(intAnimationCount)).Obj
            Dim RectCenterX As Integer = imgFrame.Width / 2
            Dim RectCenterY As Integer = imgFrame.Height / 2
            ' Example: a 200x100 box, a 40x20 frame and move point (5,-3) give (100-20+5, 50-10-3)
            ' = (85, 37).
            Dim RectPoint As Point = New Point(PictureBoxCenterX - RectCenterX + movePt.X, PictureBoxCenterY - RectCenterY + movePt.Y)
            g.DrawImage(imgFrame, RectPoint)
            g.DrawLine(System.Drawing.Pens.GreenYellow, RectPoint.X, RectPoint.Y, RectPoint.X + imgFrame.Width, RectPoint.Y)
            g.DrawLine(System.Drawing.Pens.GreenYellow, RectPoint.X + imgFrame.Width, RectPoint.Y, RectPoint.X + imgFrame.Width, RectPoint.Y + imgFrame.Height)
            g.DrawLine(System.Drawing.Pens.GreenYellow, RectPoint.X + imgFrame.Width, RectPoint.Y + imgFrame.Height, RectPoint.X, RectPoint.Y + imgFrame.Height)
            g.DrawLine(System.Drawing.Pens.GreenYellow, RectPoint.X, RectPoint.Y + imgFrame.Height, RectPoint.X, RectPoint.Y)
        Catch ex As Exception
            ' Any failure in lookup or drawing restarts from frame 0 after a second and leaves the
            ' shown image unchanged, so the unused bitmap is released here.
            tmrAnimation.Interval = 1000
            intAnimationCount = 0
            g.Dispose()
            bm.Dispose()
            Exit Sub
        End Try
        g.Dispose()
        ' Restores the chosen speed after a one-second pause set by a wrap or a failure.
        tmrAnimation.Interval = intInterval
        ' The frame replaced was drawn here too, so it is released.
        Dim bmOld As Image = picAnimationImage.Image
        picAnimationImage.Image = bm
        If bmOld IsNot Nothing Then bmOld.Dispose()
        intAnimationCount = intAnimationCount + 1
    End Sub

    Private Sub frmAnimationPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tmrAnimation.Start()
    End Sub
    Private Function Byte2Bitmap(ByVal obj As Object) As Bitmap
        '１．指定された画像データをバイト配列にする
        Dim bytes As Byte() = CType(obj, Byte())

        '２．バイト配列をストリームとして開く
        Dim stream As New System.IO.MemoryStream(bytes)

        '３．ストリームからBitmapオブジェクトを作成
        Return New Bitmap(stream)
    End Function
    Public Sub setInterval(ByVal intIntervalP As Integer)
        ' Stored only; the timer picks it up at the end of the next successful tick.
        intInterval = intIntervalP
        Me.Text = "プレビュー"
    End Sub
    Public Sub setPreviewType(ByVal intPreviewTypeP As Integer)
        intPreviewType = intPreviewTypeP
    End Sub
End Class
End Namespace
