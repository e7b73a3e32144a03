<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form検索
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
        Me.ListV検索 = New System.Windows.Forms.ListView()
        Me.Btn検索 = New System.Windows.Forms.Button()
        Me.Cmb検索語 = New System.Windows.Forms.ComboBox()
        Me.CkbA論理 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CkbA備考 = New System.Windows.Forms.CheckBox()
        Me.CkbA物理 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CkbE根拠 = New System.Windows.Forms.CheckBox()
        Me.CkbE備考 = New System.Windows.Forms.CheckBox()
        Me.CkbE物理 = New System.Windows.Forms.CheckBox()
        Me.CkbE論理 = New System.Windows.Forms.CheckBox()
        Me.Btn全選択 = New System.Windows.Forms.Button()
        Me.Btn全解除 = New System.Windows.Forms.Button()
        Me.Ckbメモ = New System.Windows.Forms.CheckBox()
        Me.CkB完全一致 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListV検索
        '
        Me.ListV検索.Location = New System.Drawing.Point(12, 83)
        Me.ListV検索.Name = "ListV検索"
        Me.ListV検索.Size = New System.Drawing.Size(706, 315)
        Me.ListV検索.TabIndex = 3
        Me.ListV検索.UseCompatibleStateImageBehavior = False
        '
        'Btn検索
        '
        Me.Btn検索.Location = New System.Drawing.Point(247, 6)
        Me.Btn検索.Name = "Btn検索"
        Me.Btn検索.Size = New System.Drawing.Size(62, 31)
        Me.Btn検索.TabIndex = 1
        Me.Btn検索.Text = "検索"
        Me.Btn検索.UseVisualStyleBackColor = True
        '
        'Cmb検索語
        '
        Me.Cmb検索語.FormattingEnabled = True
        Me.Cmb検索語.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Cmb検索語.Location = New System.Drawing.Point(12, 12)
        Me.Cmb検索語.Name = "Cmb検索語"
        Me.Cmb検索語.Size = New System.Drawing.Size(229, 20)
        Me.Cmb検索語.TabIndex = 4
        '
        'CkbA論理
        '
        Me.CkbA論理.AutoSize = True
        Me.CkbA論理.Checked = True
        Me.CkbA論理.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkbA論理.Location = New System.Drawing.Point(21, 18)
        Me.CkbA論理.Name = "CkbA論理"
        Me.CkbA論理.Size = New System.Drawing.Size(60, 16)
        Me.CkbA論理.TabIndex = 5
        Me.CkbA論理.Text = "論値名"
        Me.CkbA論理.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CkbA備考)
        Me.GroupBox1.Controls.Add(Me.CkbA物理)
        Me.GroupBox1.Controls.Add(Me.CkbA論理)
        Me.GroupBox1.Location = New System.Drawing.Point(326, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(154, 63)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "アトリビュート"
        '
        'CkbA備考
        '
        Me.CkbA備考.AutoSize = True
        Me.CkbA備考.Location = New System.Drawing.Point(87, 18)
        Me.CkbA備考.Name = "CkbA備考"
        Me.CkbA備考.Size = New System.Drawing.Size(60, 16)
        Me.CkbA備考.TabIndex = 7
        Me.CkbA備考.Text = "備考等"
        Me.CkbA備考.UseVisualStyleBackColor = True
        '
        'CkbA物理
        '
        Me.CkbA物理.AutoSize = True
        Me.CkbA物理.Location = New System.Drawing.Point(21, 40)
        Me.CkbA物理.Name = "CkbA物理"
        Me.CkbA物理.Size = New System.Drawing.Size(60, 16)
        Me.CkbA物理.TabIndex = 6
        Me.CkbA物理.Text = "物理名"
        Me.CkbA物理.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CkbE根拠)
        Me.GroupBox2.Controls.Add(Me.CkbE備考)
        Me.GroupBox2.Controls.Add(Me.CkbE物理)
        Me.GroupBox2.Controls.Add(Me.CkbE論理)
        Me.GroupBox2.Location = New System.Drawing.Point(486, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(164, 62)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "エンティティ"
        '
        'CkbE根拠
        '
        Me.CkbE根拠.AutoSize = True
        Me.CkbE根拠.Location = New System.Drawing.Point(87, 40)
        Me.CkbE根拠.Name = "CkbE根拠"
        Me.CkbE根拠.Size = New System.Drawing.Size(72, 16)
        Me.CkbE根拠.TabIndex = 8
        Me.CkbE根拠.Text = "区分根拠"
        Me.CkbE根拠.UseVisualStyleBackColor = True
        '
        'CkbE備考
        '
        Me.CkbE備考.AutoSize = True
        Me.CkbE備考.Location = New System.Drawing.Point(87, 18)
        Me.CkbE備考.Name = "CkbE備考"
        Me.CkbE備考.Size = New System.Drawing.Size(60, 16)
        Me.CkbE備考.TabIndex = 7
        Me.CkbE備考.Text = "備考等"
        Me.CkbE備考.UseVisualStyleBackColor = True
        '
        'CkbE物理
        '
        Me.CkbE物理.AutoSize = True
        Me.CkbE物理.Location = New System.Drawing.Point(21, 40)
        Me.CkbE物理.Name = "CkbE物理"
        Me.CkbE物理.Size = New System.Drawing.Size(60, 16)
        Me.CkbE物理.TabIndex = 6
        Me.CkbE物理.Text = "物理名"
        Me.CkbE物理.UseVisualStyleBackColor = True
        '
        'CkbE論理
        '
        Me.CkbE論理.AutoSize = True
        Me.CkbE論理.Location = New System.Drawing.Point(21, 18)
        Me.CkbE論理.Name = "CkbE論理"
        Me.CkbE論理.Size = New System.Drawing.Size(60, 16)
        Me.CkbE論理.TabIndex = 5
        Me.CkbE論理.Text = "論値名"
        Me.CkbE論理.UseVisualStyleBackColor = True
        '
        'Btn全選択
        '
        Me.Btn全選択.Location = New System.Drawing.Point(189, 44)
        Me.Btn全選択.Name = "Btn全選択"
        Me.Btn全選択.Size = New System.Drawing.Size(50, 32)
        Me.Btn全選択.TabIndex = 9
        Me.Btn全選択.Text = "全選択"
        Me.Btn全選択.UseVisualStyleBackColor = True
        '
        'Btn全解除
        '
        Me.Btn全解除.Location = New System.Drawing.Point(133, 45)
        Me.Btn全解除.Name = "Btn全解除"
        Me.Btn全解除.Size = New System.Drawing.Size(50, 32)
        Me.Btn全解除.TabIndex = 10
        Me.Btn全解除.Text = "全解除"
        Me.Btn全解除.UseVisualStyleBackColor = True
        '
        'Ckbメモ
        '
        Me.Ckbメモ.AutoSize = True
        Me.Ckbメモ.Location = New System.Drawing.Point(666, 31)
        Me.Ckbメモ.Name = "Ckbメモ"
        Me.Ckbメモ.Size = New System.Drawing.Size(41, 16)
        Me.Ckbメモ.TabIndex = 8
        Me.Ckbメモ.Text = "メモ"
        Me.Ckbメモ.UseVisualStyleBackColor = True
        '
        'CkB完全一致
        '
        Me.CkB完全一致.AutoSize = True
        Me.CkB完全一致.Location = New System.Drawing.Point(33, 54)
        Me.CkB完全一致.Name = "CkB完全一致"
        Me.CkB完全一致.Size = New System.Drawing.Size(72, 16)
        Me.CkB完全一致.TabIndex = 12
        Me.CkB完全一致.Text = "完全一致"
        Me.CkB完全一致.UseVisualStyleBackColor = True
        '
        'Form検索
        '
        Me.AcceptButton = Me.Btn検索
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(730, 409)
        Me.Controls.Add(Me.CkB完全一致)
        Me.Controls.Add(Me.Ckbメモ)
        Me.Controls.Add(Me.Btn全解除)
        Me.Controls.Add(Me.Btn全選択)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Cmb検索語)
        Me.Controls.Add(Me.Btn検索)
        Me.Controls.Add(Me.ListV検索)
        Me.Name = "Form検索"
        Me.Text = "検索"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListV検索 As System.Windows.Forms.ListView
    Friend WithEvents Btn検索 As System.Windows.Forms.Button
    Friend WithEvents Cmb検索語 As System.Windows.Forms.ComboBox
    Friend WithEvents CkbA論理 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CkbA備考 As System.Windows.Forms.CheckBox
    Friend WithEvents CkbA物理 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CkbE備考 As System.Windows.Forms.CheckBox
    Friend WithEvents CkbE物理 As System.Windows.Forms.CheckBox
    Friend WithEvents CkbE論理 As System.Windows.Forms.CheckBox
    Friend WithEvents CkbE根拠 As System.Windows.Forms.CheckBox
    Friend WithEvents Btn全選択 As System.Windows.Forms.Button
    Friend WithEvents Btn全解除 As System.Windows.Forms.Button
    Friend WithEvents Ckbメモ As System.Windows.Forms.CheckBox
    Friend WithEvents CkB完全一致 As System.Windows.Forms.CheckBox
End Class
