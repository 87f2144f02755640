Namespace SkinMaker.Tests
''' <summary>Job 4: the base settings (定義 > 基本情報定義).</summary>
Public Class BaseTests
    <Fact>
    Public Sub BaseSettingsAreStoredAndUnsetSizeTakesTheLargestImage()
        Ui.Run(Sub()
                   Ui.StartWith("dial")
                   Ui.AddLayer("face")
                   Ui.Answer(Of frmBase)(Sub(f)
                                             ' With no size stored yet, the dialog proposes 20 by
                                             ' 40, the size of the one image dial.
                                             Assert.Equal("20", f.txtSkinImageSizeWidth.Text)
                                             Assert.Equal("40", f.txtSkinImageSizeHeight.Text)
                                             f.txtSkinName.Text = "Sky"
                                             f.txtSkinCreator.Text = "Aoi"
                                             f.txtSkinPassword.Text = "pw"
                                             f.txtHomePageURL.Text = "http://sky.example"
                                             ' A size that is not a number keeps the dialog open and changes nothing.
                                             f.txtSkinImageSizeWidth.Text = ""
                                             ' OK answers the message box raised by the empty
                                             ' width.
                                             Ui.Answer(DialogResult.OK)
                                             f.btnSubmit.PerformClick()
                                             ' The refused submit must leave strBase untouched, so
                                             ' the name is not yet Sky.
                                             Assert.NotEqual("Sky", SkinSetting.strBase.SkinName)
                                             f.txtSkinImageSizeWidth.Text = "20"
                                             ' With a numeric width the same submit now stores
                                             ' every field.
                                             f.btnSubmit.PerformClick()
                                         End Sub)
                   SkinSetting.mnuMainDefineBase.PerformClick()
                   Dim base As SkinBase = SkinSetting.strBase
                   ' Each text box maps to one SkinBase field; the password goes to SkinPass.
                   Assert.Equal({"Sky", "Aoi", "pw", "http://sky.example"}, {base.SkinName, base.SkinCreator, base.SkinPass, base.HomePageURL})
                   Assert.Equal(New Size(20, 40), New Size(base.SkinImageSizeWidth, base.SkinImageSizeHeight))
                   ' Storing the base marks the skin as changed.
                   Assert.True(SkinSetting.flgChange)
                   ' The dialog leaves no layer selected and no image chosen; an edit then records nothing.
                   SkinSetting.txtX.Text = "5"
               End Sub)
    End Sub
End Class
End Namespace
