Namespace SkinMaker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnimationPreviewOption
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
        Me.radPreviewType3 = New System.Windows.Forms.RadioButton
        Me.radPreviewType2 = New System.Windows.Forms.RadioButton
        Me.radPreviewType1 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.trcPreviewSpeed = New System.Windows.Forms.TrackBar
        CType(Me.trcPreviewSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'radPreviewType3
        '
        Me.radPreviewType3.AutoSize = True
        Me.radPreviewType3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radPreviewType3.Location = New System.Drawing.Point(14, 116)
        Me.radPreviewType3.Name = "radPreviewType3"
        Me.radPreviewType3.Size = New System.Drawing.Size(87, 16)
        Me.radPreviewType3.TabIndex = 35
        Me.radPreviewType3.Text = "移動し続ける"
        Me.radPreviewType3.UseVisualStyleBackColor = True
        '
        'radPreviewType2
        '
        Me.radPreviewType2.AutoSize = True
        Me.radPreviewType2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radPreviewType2.Location = New System.Drawing.Point(14, 94)
        Me.radPreviewType2.Name = "radPreviewType2"
        Me.radPreviewType2.Size = New System.Drawing.Size(143, 16)
        Me.radPreviewType2.TabIndex = 34
        Me.radPreviewType2.Text = "移動を繰り返す：すぐ戻る"
        Me.radPreviewType2.UseVisualStyleBackColor = True
        '
        'radPreviewType1
        '
        Me.radPreviewType1.AutoSize = True
        Me.radPreviewType1.Checked = True
        Me.radPreviewType1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.radPreviewType1.Location = New System.Drawing.Point(14, 72)
        Me.radPreviewType1.Name = "radPreviewType1"
        Me.radPreviewType1.Size = New System.Drawing.Size(152, 16)
        Me.radPreviewType1.TabIndex = 33
        Me.radPreviewType1.TabStop = True
        Me.radPreviewType1.Text = "移動を繰り返す：一時停止"
        Me.radPreviewType1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 12)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "プレビュー速度"
        '
        'trcPreviewSpeed
        '
        Me.trcPreviewSpeed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.trcPreviewSpeed.Location = New System.Drawing.Point(12, 24)
        Me.trcPreviewSpeed.Maximum = 25
        Me.trcPreviewSpeed.Minimum = 1
        Me.trcPreviewSpeed.Name = "trcPreviewSpeed"
        Me.trcPreviewSpeed.Size = New System.Drawing.Size(236, 42)
        Me.trcPreviewSpeed.TabIndex = 31
        Me.trcPreviewSpeed.Value = 5
        '
        'frmAnimationPreviewOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 141)
        Me.Controls.Add(Me.radPreviewType3)
        Me.Controls.Add(Me.radPreviewType2)
        Me.Controls.Add(Me.radPreviewType1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.trcPreviewSpeed)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPreviewOption"
        Me.Text = "プレビューオプション"
        CType(Me.trcPreviewSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents radPreviewType3 As System.Windows.Forms.RadioButton
    Friend WithEvents radPreviewType2 As System.Windows.Forms.RadioButton
    Friend WithEvents radPreviewType1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents trcPreviewSpeed As System.Windows.Forms.TrackBar
End Class
End Namespace
