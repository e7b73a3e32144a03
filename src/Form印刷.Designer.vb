<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form印刷
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.Picture画板 = New System.Windows.Forms.PictureBox()
        Me.RBtn_全選択 = New System.Windows.Forms.RadioButton()
        Me.BtnCANCEL = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.RBtn_全解除 = New System.Windows.Forms.RadioButton()
        Me.Btnプレビュー = New System.Windows.Forms.Button()
        Me.Combo倍率 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Check白黒 = New System.Windows.Forms.CheckBox()
        Me.RBtn_PDF = New System.Windows.Forms.RadioButton()
        CType(Me.Picture画板, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture画板
        '
        Me.Picture画板.Location = New System.Drawing.Point(8, 8)
        Me.Picture画板.Name = "Picture画板"
        Me.Picture画板.Size = New System.Drawing.Size(565, 352)
        Me.Picture画板.TabIndex = 0
        Me.Picture画板.TabStop = False
        '
        'RBtn_全選択
        '
        Me.RBtn_全選択.AutoSize = True
        Me.RBtn_全選択.Location = New System.Drawing.Point(104, 376)
        Me.RBtn_全選択.Name = "RBtn_全選択"
        Me.RBtn_全選択.Size = New System.Drawing.Size(59, 16)
        Me.RBtn_全選択.TabIndex = 3
        Me.RBtn_全選択.TabStop = True
        Me.RBtn_全選択.Text = "全選択"
        Me.RBtn_全選択.UseVisualStyleBackColor = True
        '
        'BtnCANCEL
        '
        Me.BtnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCANCEL.Location = New System.Drawing.Point(492, 366)
        Me.BtnCANCEL.Name = "BtnCANCEL"
        Me.BtnCANCEL.Size = New System.Drawing.Size(68, 34)
        Me.BtnCANCEL.TabIndex = 2
        Me.BtnCANCEL.Text = "CANCEL"
        Me.BtnCANCEL.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(418, 366)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(68, 34)
        Me.BtnOK.TabIndex = 1
        Me.BtnOK.Text = "ＯＫ"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'RBtn_全解除
        '
        Me.RBtn_全解除.AutoSize = True
        Me.RBtn_全解除.Location = New System.Drawing.Point(169, 376)
        Me.RBtn_全解除.Name = "RBtn_全解除"
        Me.RBtn_全解除.Size = New System.Drawing.Size(59, 16)
        Me.RBtn_全解除.TabIndex = 4
        Me.RBtn_全解除.TabStop = True
        Me.RBtn_全解除.Text = "全解除"
        Me.RBtn_全解除.UseVisualStyleBackColor = True
        '
        'Btnプレビュー
        '
        Me.Btnプレビュー.Location = New System.Drawing.Point(12, 366)
        Me.Btnプレビュー.Name = "Btnプレビュー"
        Me.Btnプレビュー.Size = New System.Drawing.Size(68, 34)
        Me.Btnプレビュー.TabIndex = 10
        Me.Btnプレビュー.Text = "プレビュー"
        Me.Btnプレビュー.UseVisualStyleBackColor = True
        '
        'Combo倍率
        '
        Me.Combo倍率.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo倍率.FormattingEnabled = True
        Me.Combo倍率.Items.AddRange(New Object() {"50", "60", "70", "80", "90", "100", "110", "120", "150", "200"})
        Me.Combo倍率.Location = New System.Drawing.Point(249, 374)
        Me.Combo倍率.Name = "Combo倍率"
        Me.Combo倍率.Size = New System.Drawing.Size(56, 21)
        Me.Combo倍率.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(311, 378)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "%"
        '
        'Check白黒
        '
        Me.Check白黒.AutoSize = True
        Me.Check白黒.Location = New System.Drawing.Point(340, 376)
        Me.Check白黒.Name = "Check白黒"
        Me.Check白黒.Size = New System.Drawing.Size(72, 16)
        Me.Check白黒.TabIndex = 12
        Me.Check白黒.Text = "白黒印刷"
        Me.Check白黒.UseVisualStyleBackColor = True
        '
        'RBtn_PDF
        '
        Me.RBtn_PDF.AutoSize = True
        Me.RBtn_PDF.Location = New System.Drawing.Point(244, 410)
        Me.RBtn_PDF.Name = "RBtn_PDF"
        Me.RBtn_PDF.Size = New System.Drawing.Size(105, 16)
        Me.RBtn_PDF.TabIndex = 13
        Me.RBtn_PDF.TabStop = True
        Me.RBtn_PDF.Text = "全図形PDF印刷"
        Me.RBtn_PDF.UseVisualStyleBackColor = True
        '
        'Form印刷
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCANCEL
        Me.ClientSize = New System.Drawing.Size(583, 439)
        Me.Controls.Add(Me.RBtn_PDF)
        Me.Controls.Add(Me.Check白黒)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Combo倍率)
        Me.Controls.Add(Me.Btnプレビュー)
        Me.Controls.Add(Me.RBtn_全解除)
        Me.Controls.Add(Me.RBtn_全選択)
        Me.Controls.Add(Me.BtnCANCEL)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.Picture画板)
        Me.Name = "Form印刷"
        Me.Text = "印刷"
        CType(Me.Picture画板, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picture画板 As System.Windows.Forms.PictureBox
    Friend WithEvents RBtn_全選択 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnCANCEL As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents RBtn_全解除 As System.Windows.Forms.RadioButton
    Friend WithEvents Btnプレビュー As System.Windows.Forms.Button
    Friend WithEvents Combo倍率 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Check白黒 As System.Windows.Forms.CheckBox
    Friend WithEvents RBtn_PDF As System.Windows.Forms.RadioButton
End Class
