' Options window that drives frmAnimationPreview: the speed slider and three radio buttons push
' their values straight into the preview form, which applies them on its following timer ticks.
Namespace SkinMaker
Public Class frmAnimationPreviewOption
    Private Sub trcPreviewSpeed_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trcPreviewSpeed.Scroll
        ' The slider counts in tens of milliseconds, so value 5 gives a 50 ms interval.
        frmAnimationPreview.setInterval(trcPreviewSpeed.Value * 10)
    End Sub

    Private Sub radPreviewType1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPreviewType1.CheckedChanged
        frmAnimationPreview.setPreviewType(1)
    End Sub

    Private Sub radPreviewType2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPreviewType2.CheckedChanged
        frmAnimationPreview.setPreviewType(2)
    End Sub

    Private Sub radPreviewType3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPreviewType3.CheckedChanged
        frmAnimationPreview.setPreviewType(3)
    End Sub
    ''' <summary>
    ''' Takes slider units, not milliseconds, and must lie within the slider's range.
    ''' </summary>
    Public Sub setInterval(ByVal intIntervalP As Integer)
        trcPreviewSpeed.Value = intIntervalP
    End Sub
End Class
End Namespace
