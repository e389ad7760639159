<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.rbXY = New System.Windows.Forms.RadioButton()
        Me.rbScalop = New System.Windows.Forms.RadioButton()
        Me.LbRadius = New System.Windows.Forms.Label()
        Me.xRadius = New System.Windows.Forms.TextBox()
        Me.xScalop = New System.Windows.Forms.TextBox()
        Me.LbScalop = New System.Windows.Forms.Label()
        Me.xXY = New System.Windows.Forms.TextBox()
        Me.LbXY = New System.Windows.Forms.Label()
        Me.btnCalc = New System.Windows.Forms.Button()
        Me.btnQuit = New System.Windows.Forms.Button()
        Me.LbUnit_Radius = New System.Windows.Forms.Label()
        Me.LbUnit_Scalop = New System.Windows.Forms.Label()
        Me.LbUnit_XY = New System.Windows.Forms.Label()
        Me.PnPitch = New System.Windows.Forms.Panel()
        Me.LbLinkURL = New System.Windows.Forms.LinkLabel()
        Me.rbTooth = New System.Windows.Forms.RadioButton()
        Me.rbFeed = New System.Windows.Forms.RadioButton()
        Me.PnTooth = New System.Windows.Forms.Panel()
        Me.LbUnit_CutterPitch = New System.Windows.Forms.Label()
        Me.LbCutterPitch = New System.Windows.Forms.Label()
        Me.xCutterPitch = New System.Windows.Forms.TextBox()
        Me.LbSpin = New System.Windows.Forms.Label()
        Me.LbUnit_TableFeed = New System.Windows.Forms.Label()
        Me.xSpin = New System.Windows.Forms.TextBox()
        Me.LbToothNumber = New System.Windows.Forms.Label()
        Me.LbUnit_Spin = New System.Windows.Forms.Label()
        Me.xToothNumber = New System.Windows.Forms.TextBox()
        Me.LbTableFeed = New System.Windows.Forms.Label()
        Me.xTableFeed = New System.Windows.Forms.TextBox()
        Me.PnPitch.SuspendLayout()
        Me.PnTooth.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbXY
        '
        Me.rbXY.AutoSize = True
        Me.rbXY.Checked = True
        Me.rbXY.Location = New System.Drawing.Point(12, 12)
        Me.rbXY.Name = "rbXY"
        Me.rbXY.Size = New System.Drawing.Size(165, 16)
        Me.rbXY.TabIndex = 0
        Me.rbXY.TabStop = True
        Me.rbXY.Text = "スキャロップからXYピッチを計算"
        Me.rbXY.UseVisualStyleBackColor = True
        '
        'rbScalop
        '
        Me.rbScalop.AutoSize = True
        Me.rbScalop.Location = New System.Drawing.Point(12, 34)
        Me.rbScalop.Name = "rbScalop"
        Me.rbScalop.Size = New System.Drawing.Size(165, 16)
        Me.rbScalop.TabIndex = 0
        Me.rbScalop.Text = "XYピッチからスキャロップを計算"
        Me.rbScalop.UseVisualStyleBackColor = True
        '
        'LbRadius
        '
        Me.LbRadius.AutoSize = True
        Me.LbRadius.Location = New System.Drawing.Point(10, 8)
        Me.LbRadius.Name = "LbRadius"
        Me.LbRadius.Size = New System.Drawing.Size(53, 12)
        Me.LbRadius.TabIndex = 0
        Me.LbRadius.Text = "工具半径"
        Me.LbRadius.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'xRadius
        '
        Me.xRadius.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.xRadius.Location = New System.Drawing.Point(112, 5)
        Me.xRadius.MaxLength = 50
        Me.xRadius.Name = "xRadius"
        Me.xRadius.Size = New System.Drawing.Size(100, 19)
        Me.xRadius.TabIndex = 1
        Me.xRadius.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'xScalop
        '
        Me.xScalop.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.xScalop.Location = New System.Drawing.Point(112, 30)
        Me.xScalop.MaxLength = 50
        Me.xScalop.Name = "xScalop"
        Me.xScalop.Size = New System.Drawing.Size(100, 19)
        Me.xScalop.TabIndex = 2
        Me.xScalop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LbScalop
        '
        Me.LbScalop.AutoSize = True
        Me.LbScalop.Location = New System.Drawing.Point(10, 33)
        Me.LbScalop.Name = "LbScalop"
        Me.LbScalop.Size = New System.Drawing.Size(57, 12)
        Me.LbScalop.TabIndex = 0
        Me.LbScalop.Text = "スキャロップ"
        Me.LbScalop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'xXY
        '
        Me.xXY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.xXY.Location = New System.Drawing.Point(112, 55)
        Me.xXY.MaxLength = 50
        Me.xXY.Name = "xXY"
        Me.xXY.Size = New System.Drawing.Size(100, 19)
        Me.xXY.TabIndex = 3
        Me.xXY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LbXY
        '
        Me.LbXY.AutoSize = True
        Me.LbXY.Location = New System.Drawing.Point(10, 58)
        Me.LbXY.Name = "LbXY"
        Me.LbXY.Size = New System.Drawing.Size(44, 12)
        Me.LbXY.TabIndex = 0
        Me.LbXY.Text = "XYピッチ"
        Me.LbXY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCalc
        '
        Me.btnCalc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalc.Location = New System.Drawing.Point(294, 105)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(75, 27)
        Me.btnCalc.TabIndex = 0
        Me.btnCalc.TabStop = False
        Me.btnCalc.Text = "計算"
        Me.btnCalc.UseVisualStyleBackColor = True
        '
        'btnQuit
        '
        Me.btnQuit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnQuit.Location = New System.Drawing.Point(294, 147)
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.Size = New System.Drawing.Size(75, 27)
        Me.btnQuit.TabIndex = 0
        Me.btnQuit.TabStop = False
        Me.btnQuit.Text = "終了"
        Me.btnQuit.UseVisualStyleBackColor = True
        '
        'LbUnit_Radius
        '
        Me.LbUnit_Radius.AutoSize = True
        Me.LbUnit_Radius.Location = New System.Drawing.Point(214, 8)
        Me.LbUnit_Radius.Name = "LbUnit_Radius"
        Me.LbUnit_Radius.Size = New System.Drawing.Size(23, 12)
        Me.LbUnit_Radius.TabIndex = 0
        Me.LbUnit_Radius.Text = "mm"
        Me.LbUnit_Radius.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbUnit_Scalop
        '
        Me.LbUnit_Scalop.AutoSize = True
        Me.LbUnit_Scalop.Location = New System.Drawing.Point(214, 33)
        Me.LbUnit_Scalop.Name = "LbUnit_Scalop"
        Me.LbUnit_Scalop.Size = New System.Drawing.Size(23, 12)
        Me.LbUnit_Scalop.TabIndex = 0
        Me.LbUnit_Scalop.Text = "mm"
        Me.LbUnit_Scalop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbUnit_XY
        '
        Me.LbUnit_XY.AutoSize = True
        Me.LbUnit_XY.Location = New System.Drawing.Point(214, 58)
        Me.LbUnit_XY.Name = "LbUnit_XY"
        Me.LbUnit_XY.Size = New System.Drawing.Size(23, 12)
        Me.LbUnit_XY.TabIndex = 0
        Me.LbUnit_XY.Text = "mm"
        Me.LbUnit_XY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnPitch
        '
        Me.PnPitch.Controls.Add(Me.LbRadius)
        Me.PnPitch.Controls.Add(Me.LbUnit_XY)
        Me.PnPitch.Controls.Add(Me.xRadius)
        Me.PnPitch.Controls.Add(Me.LbUnit_Scalop)
        Me.PnPitch.Controls.Add(Me.LbScalop)
        Me.PnPitch.Controls.Add(Me.LbUnit_Radius)
        Me.PnPitch.Controls.Add(Me.xScalop)
        Me.PnPitch.Controls.Add(Me.LbXY)
        Me.PnPitch.Controls.Add(Me.xXY)
        Me.PnPitch.Location = New System.Drawing.Point(12, 64)
        Me.PnPitch.Name = "PnPitch"
        Me.PnPitch.Size = New System.Drawing.Size(270, 82)
        Me.PnPitch.TabIndex = 0
        '
        'LbLinkURL
        '
        Me.LbLinkURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbLinkURL.AutoSize = True
        Me.LbLinkURL.Location = New System.Drawing.Point(147, 181)
        Me.LbLinkURL.Name = "LbLinkURL"
        Me.LbLinkURL.Size = New System.Drawing.Size(60, 12)
        Me.LbLinkURL.TabIndex = 0
        Me.LbLinkURL.TabStop = True
        Me.LbLinkURL.Text = "www.toolmaker.example"
        '
        'rbTooth
        '
        Me.rbTooth.AutoSize = True
        Me.rbTooth.Location = New System.Drawing.Point(183, 12)
        Me.rbTooth.Name = "rbTooth"
        Me.rbTooth.Size = New System.Drawing.Size(136, 16)
        Me.rbTooth.TabIndex = 0
        Me.rbTooth.Text = "1刃辺りの送り量を計算"
        Me.rbTooth.UseVisualStyleBackColor = True
        '
        'rbFeed
        '
        Me.rbFeed.AutoSize = True
        Me.rbFeed.Location = New System.Drawing.Point(183, 34)
        Me.rbFeed.Name = "rbFeed"
        Me.rbFeed.Size = New System.Drawing.Size(100, 16)
        Me.rbFeed.TabIndex = 0
        Me.rbFeed.Text = "送り速度を計算"
        Me.rbFeed.UseVisualStyleBackColor = True
        '
        'PnTooth
        '
        Me.PnTooth.Controls.Add(Me.LbUnit_CutterPitch)
        Me.PnTooth.Controls.Add(Me.LbCutterPitch)
        Me.PnTooth.Controls.Add(Me.xCutterPitch)
        Me.PnTooth.Controls.Add(Me.LbSpin)
        Me.PnTooth.Controls.Add(Me.LbUnit_TableFeed)
        Me.PnTooth.Controls.Add(Me.xSpin)
        Me.PnTooth.Controls.Add(Me.LbToothNumber)
        Me.PnTooth.Controls.Add(Me.LbUnit_Spin)
        Me.PnTooth.Controls.Add(Me.xToothNumber)
        Me.PnTooth.Controls.Add(Me.LbTableFeed)
        Me.PnTooth.Controls.Add(Me.xTableFeed)
        Me.PnTooth.Location = New System.Drawing.Point(12, 64)
        Me.PnTooth.Name = "PnTooth"
        Me.PnTooth.Size = New System.Drawing.Size(270, 110)
        Me.PnTooth.TabIndex = 0
        '
        'LbUnit_CutterPitch
        '
        Me.LbUnit_CutterPitch.AutoSize = True
        Me.LbUnit_CutterPitch.Location = New System.Drawing.Point(214, 84)
        Me.LbUnit_CutterPitch.Name = "LbUnit_CutterPitch"
        Me.LbUnit_CutterPitch.Size = New System.Drawing.Size(41, 12)
        Me.LbUnit_CutterPitch.TabIndex = 0
        Me.LbUnit_CutterPitch.Text = "mm/刃"
        Me.LbUnit_CutterPitch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCutterPitch
        '
        Me.LbCutterPitch.AutoSize = True
        Me.LbCutterPitch.Location = New System.Drawing.Point(10, 84)
        Me.LbCutterPitch.Name = "LbCutterPitch"
        Me.LbCutterPitch.Size = New System.Drawing.Size(94, 12)
        Me.LbCutterPitch.TabIndex = 0
        Me.LbCutterPitch.Text = "１刃あたりの送り量"
        Me.LbCutterPitch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'xCutterPitch
        '
        Me.xCutterPitch.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.xCutterPitch.Location = New System.Drawing.Point(112, 81)
        Me.xCutterPitch.MaxLength = 50
        Me.xCutterPitch.Name = "xCutterPitch"
        Me.xCutterPitch.Size = New System.Drawing.Size(100, 19)
        Me.xCutterPitch.TabIndex = 13
        Me.xCutterPitch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LbSpin
        '
        Me.LbSpin.AutoSize = True
        Me.LbSpin.Location = New System.Drawing.Point(10, 9)
        Me.LbSpin.Name = "LbSpin"
        Me.LbSpin.Size = New System.Drawing.Size(77, 12)
        Me.LbSpin.TabIndex = 0
        Me.LbSpin.Text = "主軸回転速度"
        Me.LbSpin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbUnit_TableFeed
        '
        Me.LbUnit_TableFeed.AutoSize = True
        Me.LbUnit_TableFeed.Location = New System.Drawing.Point(214, 59)
        Me.LbUnit_TableFeed.Name = "LbUnit_TableFeed"
        Me.LbUnit_TableFeed.Size = New System.Drawing.Size(47, 12)
        Me.LbUnit_TableFeed.TabIndex = 0
        Me.LbUnit_TableFeed.Text = "mm/min"
        Me.LbUnit_TableFeed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'xSpin
        '
        Me.xSpin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.xSpin.Location = New System.Drawing.Point(112, 6)
        Me.xSpin.MaxLength = 50
        Me.xSpin.Name = "xSpin"
        Me.xSpin.Size = New System.Drawing.Size(100, 19)
        Me.xSpin.TabIndex = 10
        Me.xSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LbToothNumber
        '
        Me.LbToothNumber.AutoSize = True
        Me.LbToothNumber.Location = New System.Drawing.Point(10, 34)
        Me.LbToothNumber.Name = "LbToothNumber"
        Me.LbToothNumber.Size = New System.Drawing.Size(29, 12)
        Me.LbToothNumber.TabIndex = 0
        Me.LbToothNumber.Text = "刃数"
        Me.LbToothNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbUnit_Spin
        '
        Me.LbUnit_Spin.AutoSize = True
        Me.LbUnit_Spin.Location = New System.Drawing.Point(214, 9)
        Me.LbUnit_Spin.Name = "LbUnit_Spin"
        Me.LbUnit_Spin.Size = New System.Drawing.Size(35, 12)
        Me.LbUnit_Spin.TabIndex = 0
        Me.LbUnit_Spin.Text = "min-1"
        Me.LbUnit_Spin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'xToothNumber
        '
        Me.xToothNumber.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.xToothNumber.Location = New System.Drawing.Point(112, 31)
        Me.xToothNumber.MaxLength = 50
        Me.xToothNumber.Name = "xToothNumber"
        Me.xToothNumber.Size = New System.Drawing.Size(100, 19)
        Me.xToothNumber.TabIndex = 11
        Me.xToothNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LbTableFeed
        '
        Me.LbTableFeed.AutoSize = True
        Me.LbTableFeed.Location = New System.Drawing.Point(10, 59)
        Me.LbTableFeed.Name = "LbTableFeed"
        Me.LbTableFeed.Size = New System.Drawing.Size(49, 12)
        Me.LbTableFeed.TabIndex = 0
        Me.LbTableFeed.Text = "送り速度"
        Me.LbTableFeed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'xTableFeed
        '
        Me.xTableFeed.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.xTableFeed.Location = New System.Drawing.Point(112, 56)
        Me.xTableFeed.MaxLength = 50
        Me.xTableFeed.Name = "xTableFeed"
        Me.xTableFeed.Size = New System.Drawing.Size(100, 19)
        Me.xTableFeed.TabIndex = 12
        Me.xTableFeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(381, 202)
        Me.Controls.Add(Me.PnTooth)
        Me.Controls.Add(Me.rbFeed)
        Me.Controls.Add(Me.rbTooth)
        Me.Controls.Add(Me.LbLinkURL)
        Me.Controls.Add(Me.PnPitch)
        Me.Controls.Add(Me.btnQuit)
        Me.Controls.Add(Me.btnCalc)
        Me.Controls.Add(Me.rbScalop)
        Me.Controls.Add(Me.rbXY)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ピッチ計算"
        Me.PnPitch.ResumeLayout(False)
        Me.PnPitch.PerformLayout()
        Me.PnTooth.ResumeLayout(False)
        Me.PnTooth.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbXY As System.Windows.Forms.RadioButton
    Friend WithEvents rbScalop As System.Windows.Forms.RadioButton
    Friend WithEvents LbRadius As System.Windows.Forms.Label
    Friend WithEvents xRadius As System.Windows.Forms.TextBox
    Friend WithEvents xScalop As System.Windows.Forms.TextBox
    Friend WithEvents LbScalop As System.Windows.Forms.Label
    Friend WithEvents xXY As System.Windows.Forms.TextBox
    Friend WithEvents LbXY As System.Windows.Forms.Label
    Friend WithEvents btnCalc As System.Windows.Forms.Button
    Friend WithEvents btnQuit As System.Windows.Forms.Button
    Friend WithEvents LbUnit_Radius As System.Windows.Forms.Label
    Friend WithEvents LbUnit_Scalop As System.Windows.Forms.Label
    Friend WithEvents LbUnit_XY As System.Windows.Forms.Label
    Friend WithEvents PnPitch As System.Windows.Forms.Panel
    Friend WithEvents LbLinkURL As System.Windows.Forms.LinkLabel
    Friend WithEvents rbTooth As System.Windows.Forms.RadioButton
    Friend WithEvents rbFeed As System.Windows.Forms.RadioButton
    Friend WithEvents PnTooth As System.Windows.Forms.Panel
    Friend WithEvents LbSpin As System.Windows.Forms.Label
    Friend WithEvents LbUnit_TableFeed As System.Windows.Forms.Label
    Friend WithEvents xSpin As System.Windows.Forms.TextBox
    Friend WithEvents LbToothNumber As System.Windows.Forms.Label
    Friend WithEvents LbUnit_Spin As System.Windows.Forms.Label
    Friend WithEvents xToothNumber As System.Windows.Forms.TextBox
    Friend WithEvents LbTableFeed As System.Windows.Forms.Label
    Friend WithEvents xTableFeed As System.Windows.Forms.TextBox
    Friend WithEvents LbUnit_CutterPitch As System.Windows.Forms.Label
    Friend WithEvents LbCutterPitch As System.Windows.Forms.Label
    Friend WithEvents xCutterPitch As System.Windows.Forms.TextBox

End Class
