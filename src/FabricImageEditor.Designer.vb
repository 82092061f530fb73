Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FabricImageEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.components = New System.ComponentModel.Container()
        Me.pic2 = New System.Windows.Forms.PictureBox()
        Me.pic1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmnImage = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BrightnessMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrightnessUpItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrightnessDownItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContrastMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContrastUpItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContrastDownItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaturationMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaturationUpItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaturationDownItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToneMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToneGrayItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToneSepiaItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlurMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Blur2Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.Blur4Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.Blur8Item = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnImage.SuspendLayout()
        Me.SuspendLayout()
        '
        'pic2
        '
        Me.pic2.BackColor = System.Drawing.Color.White
        Me.pic2.Location = New System.Drawing.Point(133, 6)
        Me.pic2.Name = "pic2"
        Me.pic2.Size = New System.Drawing.Size(113, 108)
        Me.pic2.TabIndex = 1
        Me.pic2.TabStop = False
        Me.pic2.Visible = False
        '
        'pic1
        '
        Me.pic1.BackColor = System.Drawing.Color.Silver
        Me.pic1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic1.Location = New System.Drawing.Point(17, 6)
        Me.pic1.Name = "pic1"
        Me.pic1.Size = New System.Drawing.Size(110, 108)
        Me.pic1.TabIndex = 0
        Me.pic1.TabStop = False
        '
        'cmnImage
        '
        Me.cmnImage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BrightnessMenu, Me.ContrastMenu, Me.SaturationMenu, Me.ToneMenu, Me.BlurMenu, Me.MenuSeparator, Me.ResetItem})
        Me.cmnImage.Name = "ContextMenuStrip1"
        Me.cmnImage.Size = New System.Drawing.Size(167, 164)
        '
        'BrightnessMenu
        '
        Me.BrightnessMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BrightnessUpItem, Me.BrightnessDownItem})
        Me.BrightnessMenu.Name = "cmnImage_Brightness"
        Me.BrightnessMenu.Size = New System.Drawing.Size(166, 22)
        Me.BrightnessMenu.Text = "明るさ(&B)"
        '
        'BrightnessUpItem
        '
        Me.BrightnessUpItem.Name = "cmnImage_Brightness_Up"
        Me.BrightnessUpItem.Size = New System.Drawing.Size(131, 22)
        Me.BrightnessUpItem.Text = "明るく(&U)"
        '
        'BrightnessDownItem
        '
        Me.BrightnessDownItem.Name = "cmnImage_Brightness_Down"
        Me.BrightnessDownItem.Size = New System.Drawing.Size(131, 22)
        Me.BrightnessDownItem.Text = "暗く(&D)"
        '
        'ContrastMenu
        '
        Me.ContrastMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContrastUpItem, Me.ContrastDownItem})
        Me.ContrastMenu.Name = "cmnImage_Contrast"
        Me.ContrastMenu.Size = New System.Drawing.Size(166, 22)
        Me.ContrastMenu.Text = "コントラスト(&C)"
        '
        'ContrastUpItem
        '
        Me.ContrastUpItem.Name = "cmnImage_Contrast_Up"
        Me.ContrastUpItem.Size = New System.Drawing.Size(119, 22)
        Me.ContrastUpItem.Text = "強く(&U)"
        '
        'ContrastDownItem
        '
        Me.ContrastDownItem.Name = "cmnImage_Contrast_Down"
        Me.ContrastDownItem.Size = New System.Drawing.Size(119, 22)
        Me.ContrastDownItem.Text = "弱く(&D)"
        '
        'SaturationMenu
        '
        Me.SaturationMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaturationUpItem, Me.SaturationDownItem})
        Me.SaturationMenu.Name = "cmnImage_Saturation"
        Me.SaturationMenu.Size = New System.Drawing.Size(166, 22)
        Me.SaturationMenu.Text = "彩度(&S)"
        '
        'SaturationUpItem
        '
        Me.SaturationUpItem.Name = "cmnImage_Saturation_Up"
        Me.SaturationUpItem.Size = New System.Drawing.Size(131, 22)
        Me.SaturationUpItem.Text = "鮮やか(&U)"
        '
        'SaturationDownItem
        '
        Me.SaturationDownItem.Name = "cmnImage_Saturation_Down"
        Me.SaturationDownItem.Size = New System.Drawing.Size(131, 22)
        Me.SaturationDownItem.Text = "淡く(&D)"
        '
        'ToneMenu
        '
        Me.ToneMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToneGrayItem, Me.ToneSepiaItem})
        Me.ToneMenu.Name = "cmnImage_Tone"
        Me.ToneMenu.Size = New System.Drawing.Size(166, 22)
        Me.ToneMenu.Text = "色調(&T)"
        '
        'ToneGrayItem
        '
        Me.ToneGrayItem.Name = "cmnImage_Tone_Gray"
        Me.ToneGrayItem.Size = New System.Drawing.Size(152, 22)
        Me.ToneGrayItem.Text = "グレー化(&G)"
        '
        'ToneSepiaItem
        '
        Me.ToneSepiaItem.Name = "cmnImage_Tone_Sepia"
        Me.ToneSepiaItem.Size = New System.Drawing.Size(152, 22)
        Me.ToneSepiaItem.Text = "セピア(&S)"
        '
        'MenuSeparator
        '
        Me.MenuSeparator.Name = "ToolStripMenuItem1"
        Me.MenuSeparator.Size = New System.Drawing.Size(163, 6)
        '
        'ResetItem
        '
        Me.ResetItem.Name = "cmnImage_Reset"
        Me.ResetItem.Size = New System.Drawing.Size(166, 22)
        Me.ResetItem.Text = "リセット(&R)"
        '
        'BlurMenu
        '
        Me.BlurMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Blur2Item, Me.Blur4Item, Me.Blur8Item})
        Me.BlurMenu.Name = "cmnImage_Blur"
        Me.BlurMenu.Size = New System.Drawing.Size(166, 22)
        Me.BlurMenu.Text = "ぼかし(&B)"
        '
        'Blur2Item
        '
        Me.Blur2Item.Name = "cmnImage_Blur_2"
        Me.Blur2Item.Size = New System.Drawing.Size(152, 22)
        Me.Blur2Item.Text = "弱(&W)"
        '
        'Blur4Item
        '
        Me.Blur4Item.Name = "cmnImage_Blur_4"
        Me.Blur4Item.Size = New System.Drawing.Size(152, 22)
        Me.Blur4Item.Text = "中(&N)"
        '
        'Blur8Item
        '
        Me.Blur8Item.Name = "cmnImage_Blur_8"
        Me.Blur8Item.Size = New System.Drawing.Size(152, 22)
        Me.Blur8Item.Text = "強(&S)"
        '
        'u_Design
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.pic2)
        Me.Controls.Add(Me.pic1)
        Me.Name = "u_Design"
        Me.Size = New System.Drawing.Size(262, 149)
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnImage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents pic1 As System.Windows.Forms.PictureBox
    Private WithEvents pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents BrightnessMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrightnessUpItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrightnessDownItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContrastMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContrastUpItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContrastDownItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToneMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToneSepiaItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToneGrayItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResetItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaturationMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaturationUpItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaturationDownItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents cmnImage As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BlurMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Blur2Item As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Blur4Item As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Blur8Item As System.Windows.Forms.ToolStripMenuItem

End Class
