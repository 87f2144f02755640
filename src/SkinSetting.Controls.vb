Namespace SkinMaker
Partial Class SkinSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control is declared Friend WithEvents, so any procedure in this partial class with a
    ''' matching Handles clause is wired to its events. Assigning a new instance to one of these
    ''' fields moves those handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblImage As System.Windows.Forms.Label
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboImageID As System.Windows.Forms.ComboBox
    Friend WithEvents grpNeedle As System.Windows.Forms.GroupBox
    Friend WithEvents cboTimeType As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTimeRoll As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declaring the menu items as fields does not place them in this context menu. They appear
    ''' only once they are added to its Items collection.
    ''' </summary>
    Friend WithEvents mnuList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents cboAnimationID As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnime As System.Windows.Forms.Label
    Friend WithEvents cboDigitalID As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkReverse As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the thread that owns the form, so its handler can touch
    ''' these controls directly. A slow handler freezes the form while it runs. Tick fires only
    ''' after Enabled is set to True or Start is called.
    ''' </summary>
    Friend WithEvents tmrAutoSave As System.Windows.Forms.Timer
    ''' <summary>
    ''' One ToolTip component serves many controls. Each control's text is assigned through the
    ''' component's SetToolTip method rather than through a property on the control.
    ''' </summary>
    Friend WithEvents setToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents logoPix As System.Windows.Forms.PictureBox
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel only raises LinkClicked when clicked. It does not navigate anywhere itself, so
    ''' whatever the link opens depends entirely on its handler.
    ''' </summary>
    Friend WithEvents SDLink As System.Windows.Forms.LinkLabel
    Friend WithEvents chkEndRefresh As System.Windows.Forms.CheckBox
    Friend WithEvents lblLayerTimeEnd As System.Windows.Forms.Label
    Friend WithEvents lblLayerTimeStart As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSlideY As System.Windows.Forms.TextBox
    Friend WithEvents txtSlideX As System.Windows.Forms.TextBox
    Friend WithEvents btnTimeEnd As System.Windows.Forms.Button
    Friend WithEvents btnTimeStart As System.Windows.Forms.Button
    Friend WithEvents cboTextID As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboAnimationType As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblPoint As System.Windows.Forms.Label
    Friend WithEvents chkDigitalConstraint As System.Windows.Forms.CheckBox
    Friend WithEvents grpLayerOption As System.Windows.Forms.GroupBox
    Friend WithEvents mnuLayerCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLayerPaste As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' MainMenu and MenuItem are the older menu types, attached to the form through its Menu
    ''' property. MenuItem raises Click with plain EventArgs, unlike the ToolStripMenuItem fields
    ''' above, so handlers for the two families use different event members.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainFileSave As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainFileExport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGadgetFileExport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMenuSepa1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMenuEnd As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainLayerAdd As System.Windows.Forms.MenuItem
End Class
End Namespace
