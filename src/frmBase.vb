Namespace SkinMaker
Public Class frmBase
    ''' <summary>
    ''' Load replaces this with SkinSetting.strBase, and Submit assigns it back there after copying
    ''' the text boxes into it.
    ''' </summary>
    Public strBase As New SkinBase
    Private Sub frmBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strBase = SkinSetting.strBase
        txtSkinName.Text = strBase.SkinName
        txtSkinCreator.Text = strBase.SkinCreator
        txtSkinImageSizeHeight.Text = strBase.SkinImageSizeHeight
        txtSkinImageSizeWidth.Text = strBase.SkinImageSizeWidth
        txtSkinPassword.Text = strBase.SkinPass
        txtHomePageURL.Text = strBase.HomePageURL
        ' Width and height maxima are tracked separately, so they can come from different images:
        ' images of 32x16 and 20x40 give 32 by 40.
        Dim MaxHei As Integer = 0
        Dim MaxWid As Integer = 0
        For Each strkey As String In SkinSetting.SkinImg.Keys
            ' Images stored under an empty key are skipped and do not count toward the maxima.
            If strkey = "" Then
            Else
                Dim ImagObj As Bitmap = SkinSetting.SkinImg(strkey).Obj
                If MaxWid < ImagObj.Width Then MaxWid = ImagObj.Width
                If MaxHei < ImagObj.Height Then MaxHei = ImagObj.Height
            End If
        Next
        lblMaxWidth.Text = MaxWid.ToString & "Pixel"
        lblMaxHeight.Text = MaxHei.ToString & "Pixel"
        ' An unset size (0) takes the largest loaded image size, which stays 0 when no image with a
        ' non-empty key is loaded.
        If strBase.SkinImageSizeHeight = 0 Then txtSkinImageSizeHeight.Text = MaxHei
        If strBase.SkinImageSizeWidth = 0 Then txtSkinImageSizeWidth.Text = MaxWid
        ' Tooltips on this form are shown only while the tooltip menu item is checked.
        BasicToolTip.Active = SkinSetting.mnuToolTip.Checked
    End Sub
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' CInt throws on empty or non-numeric text, so with either size box not a number the
        ' dialog stays open and nothing is changed.
        If Not IsNumeric(txtSkinImageSizeHeight.Text) Or Not IsNumeric(txtSkinImageSizeWidth.Text) Then
            MsgBox("数値以外が入力されています")
            Exit Sub
        End If
        strBase.SkinName = txtSkinName.Text
        strBase.SkinCreator = txtSkinCreator.Text
        strBase.SkinImageSizeHeight = CInt(txtSkinImageSizeHeight.Text)
        strBase.SkinImageSizeWidth = CInt(txtSkinImageSizeWidth.Text)
        strBase.SkinPass = txtSkinPassword.Text
        strBase.HomePageURL = txtHomePageURL.Text
        SkinSetting.strBase = strBase
        ' The base settings are stored and the change flag is set before the work file is written.
        SkinSetting.flgChange = True

        Dim AllObj As New AllObject
        ' The False argument overwrites any existing Work.txt rather than appending, and the
        ' system default encoding is used.
        Dim Strm As New IO.StreamWriter("Work.txt", False, System.Text.Encoding.Default)
        Strm.Write(AllObj.AllObjectSave("Work", SkinSetting.SkinImg, True, True))
        Strm.Close()
        ' Runs only after Work.txt has been written and closed.
        SkinSetting.CreateImageID()
        Me.Close()
    End Sub
End Class
End Namespace
