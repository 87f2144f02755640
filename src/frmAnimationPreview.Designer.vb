Namespace SkinMaker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnimationPreview
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.picAnimationImage = New System.Windows.Forms.PictureBox
        Me.tmrAnimation = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picAnimationImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picAnimationImage
        '
        Me.picAnimationImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picAnimationImage.Location = New System.Drawing.Point(0, 0)
        Me.picAnimationImage.Name = "picAnimationImage"
        Me.picAnimationImage.Size = New System.Drawing.Size(292, 273)
        Me.picAnimationImage.TabIndex = 1
        Me.picAnimationImage.TabStop = False
        '
        'frmAnimationPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 273)
        Me.ControlBox = False
        Me.Controls.Add(Me.picAnimationImage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmAnimationPreview"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "frmAnimationPreview"
        CType(Me.picAnimationImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picAnimationImage As System.Windows.Forms.PictureBox
    Friend WithEvents tmrAnimation As System.Windows.Forms.Timer
End Class
End Namespace
